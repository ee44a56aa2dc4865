Partial Class f77GeralRescisao
    Inherits VBLibrary.VB6Form

    Public WithEvents OpEstilo_000 As VBLibrary.VB6OptionButton
    Public WithEvents OpEstilo_001 As VBLibrary.VB6OptionButton
    Public WithEvents OpEstilo_002 As VBLibrary.VB6OptionButton
    Public WithEvents Frame3 As VBLibrary.VB6Frame
    Public WithEvents opAprRem_000 As VBLibrary.VB6OptionButton
    Public WithEvents opAprRem_001 As VBLibrary.VB6OptionButton
    Public WithEvents Label5 As VBLibrary.VB6Label
    Public WithEvents Frame9 As VBLibrary.VB6Frame
    Public WithEvents cmdPLst_009 As VBLibrary.VB6CommandButton
    Public WithEvents txCodGRPS As VBLibrary.VB6TextBox
    Public WithEvents chkGpsEsp As VBLibrary.VB6CheckBox
    Public WithEvents lblGPS As VBLibrary.VB6Label
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents txQtdeMesUlt36 As VBLibrary.VB6TextBox
    Public WithEvents Label2 As VBLibrary.VB6Label
    Public WithEvents SSTab1_TabPage3 As System.Windows.Forms.TabPage
    Public WithEvents Frame1_002 As VBLibrary.VB6Frame
    Public WithEvents Label18 As VBLibrary.VB6Label
    Public WithEvents Label19 As VBLibrary.VB6Label
    Public WithEvents Label17 As VBLibrary.VB6Label
    Public WithEvents Frame12 As VBLibrary.VB6Frame
    Public WithEvents txDenomGrupo2 As VBLibrary.VB6TextBox
    Public WithEvents cmdPLst_003 As VBLibrary.VB6CommandButton
    Public WithEvents opTpRel_000 As VBLibrary.VB6OptionButton
    Public WithEvents opTpRel_001 As VBLibrary.VB6OptionButton
    Public WithEvents Label15 As VBLibrary.VB6Label
    Public WithEvents Label16 As VBLibrary.VB6Label
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
End Class
