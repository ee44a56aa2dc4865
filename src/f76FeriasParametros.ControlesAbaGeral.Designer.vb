Partial Class f76FeriasParametros
    Inherits VBLibrary.VB6Form

    Public WithEvents Grid3 As VBLibrary.VB6MSFlexGrid
    Public WithEvents Frame4 As VBLibrary.VB6Frame
    Public WithEvents lstDados_002 As VBLibrary.VB6CheckedListBox
    Public WithEvents Frame3 As VBLibrary.VB6Frame
    Public WithEvents optRetorno_001 As VBLibrary.VB6OptionButton
    Public WithEvents optRetorno_000 As VBLibrary.VB6OptionButton
    Public WithEvents txeDataInicio As VBLibrary.VB6MaskEdBox
    Public WithEvents Label19 As VBLibrary.VB6Label
    Public WithEvents PL1 As CRPLst80.PL
    Public WithEvents cmdAtualiza As VBLibrary.VB6CommandButton
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents Label6 As VBLibrary.VB6Label
    Public WithEvents Label7 As VBLibrary.VB6Label
    Public WithEvents frm_000 As VBLibrary.VB6Frame
    Public WithEvents Frame7 As VBLibrary.VB6Frame
    Public WithEvents opLegisFer_001 As VBLibrary.VB6OptionButton
    Public WithEvents opLegisFer_000 As VBLibrary.VB6OptionButton
    Public WithEvents Frame1 As VBLibrary.VB6Frame
    Public WithEvents txDiasAntes As VBLibrary.VB6TextBox
    Public WithEvents Label2 As VBLibrary.VB6Label
    Public WithEvents Label4 As VBLibrary.VB6Label
    Public WithEvents frOpcFaltas As VBLibrary.VB6Frame
    Public WithEvents cmdPlist_001 As VBLibrary.VB6CommandButton
    Public WithEvents txRubDedFaltas As VBLibrary.VB6TextBox
    Public WithEvents chkDedFaltas As VBLibrary.VB6CheckBox
    Public WithEvents chkDiaDaFalta As VBLibrary.VB6CheckBox
    Public WithEvents cmdPlist_000 As VBLibrary.VB6CommandButton
    Public WithEvents txRubFaltas As VBLibrary.VB6TextBox
    Public WithEvents Label18 As VBLibrary.VB6Label
    Public WithEvents Label17 As VBLibrary.VB6Label
    Public WithEvents Label5 As VBLibrary.VB6Label
    Public WithEvents Frame2 As VBLibrary.VB6Frame
    Public WithEvents txDirMax As VBLibrary.VB6TextBox
    Public WithEvents Label3 As VBLibrary.VB6Label
End Class
