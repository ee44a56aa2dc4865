Partial Class f76SelRescisaoEditaNew
    Inherits VBLibrary.VB6Form

    Public WithEvents cbESMotivoCancelamento As VBLibrary.VB6ComboBox
    Public WithEvents txESMotivoCancelamentoObs As VBLibrary.VB6TextBox
    Public WithEvents txeESDtCancelAvisoPrevio As VBLibrary.VB6MaskEdBox
    Public WithEvents Label49 As VBLibrary.VB6Label
    Public WithEvents Label50 As VBLibrary.VB6Label
    Public WithEvents Label51 As VBLibrary.VB6Label
    Public WithEvents Frame9 As VBLibrary.VB6Frame
    Public WithEvents txConsInsConsig3 As VBLibrary.VB6TextBox
    Public WithEvents txConsNrContr3 As VBLibrary.VB6TextBox
    Public WithEvents txConsInsConsig2 As VBLibrary.VB6TextBox
    Public WithEvents txConsNrContr2 As VBLibrary.VB6TextBox
    Public WithEvents txConsInsConsig1 As VBLibrary.VB6TextBox
    Public WithEvents txConsNrContr1 As VBLibrary.VB6TextBox
    Public WithEvents txConsInsConsig As VBLibrary.VB6TextBox
    Public WithEvents txConsNrContr As VBLibrary.VB6TextBox
    Public WithEvents Label68 As VBLibrary.VB6Label
    Public WithEvents Label67 As VBLibrary.VB6Label
    Public WithEvents Label66 As VBLibrary.VB6Label
    Public WithEvents Label65 As VBLibrary.VB6Label
    Public WithEvents Label64 As VBLibrary.VB6Label
    Public WithEvents Label63 As VBLibrary.VB6Label
    Public WithEvents Label61 As VBLibrary.VB6Label
    Public WithEvents Label62 As VBLibrary.VB6Label
    Public WithEvents Label69 As VBLibrary.VB6Label
End Class
