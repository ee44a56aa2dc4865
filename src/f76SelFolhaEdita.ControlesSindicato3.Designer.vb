Partial Class f76SelFolhaEdita
    Inherits VBLibrary.VB6Form
#Region "Windows Form Designer generated code "

    Public WithEvents Frame14 As VBLibrary.VB6Frame
    Public WithEvents txESNrLei1 As VBLibrary.VB6TextBox
    Public WithEvents txeESDtLei1 As VBLibrary.VB6MaskEdBox
    Public WithEvents txeESDtEfLei1 As VBLibrary.VB6MaskEdBox
    Public WithEvents Label32 As VBLibrary.VB6Label
    Public WithEvents Label31 As VBLibrary.VB6Label
    Public WithEvents Label30 As VBLibrary.VB6Label
    Public WithEvents SSTab4_TabPage3 As System.Windows.Forms.TabPage
    Public WithEvents SSTab8 As VBLibrary.VB6SSTab
    Public WithEvents SSTab8_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents cmdPList_006 As VBLibrary.VB6CommandButton
    Public WithEvents txCodSind2 As VBLibrary.VB6TextBox
    Public WithEvents Frame17 As VBLibrary.VB6Frame
    Public WithEvents cmdPList_003 As VBLibrary.VB6CommandButton
    Public WithEvents txFolConsolidFolCompl2 As VBLibrary.VB6TextBox
    Public WithEvents lblFolConsolidFolCompl2 As VBLibrary.VB6Label
    Public WithEvents lblNomeSind2 As VBLibrary.VB6Label
    Public WithEvents Label58 As VBLibrary.VB6Label
    Public WithEvents SSTab8_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents Frame21 As VBLibrary.VB6Frame
    Public WithEvents SSTab10 As VBLibrary.VB6SSTab
    Public WithEvents SSTab10_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents Frame16 As VBLibrary.VB6Frame
    Public WithEvents chkESremunSuc2 As VBLibrary.VB6CheckBox
    Public WithEvents cbTpAcordoConv2 As VBLibrary.VB6ComboBox
    Public WithEvents SSTab10_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents SSTab10_TabPage2 As System.Windows.Forms.TabPage
    Public WithEvents txDescrSitGeradora2 As VBLibrary.VB6TextBox
    Public WithEvents SSTab8_TabPage2 As System.Windows.Forms.TabPage
    Public WithEvents Frame24 As VBLibrary.VB6Frame
    Public WithEvents txESNrLei2 As VBLibrary.VB6TextBox
    Public WithEvents txeESDtLei2 As VBLibrary.VB6MaskEdBox
    Public WithEvents txeESDtEfLei2 As VBLibrary.VB6MaskEdBox
    Public WithEvents Label45 As VBLibrary.VB6Label
    Public WithEvents Label44 As VBLibrary.VB6Label
    Public WithEvents Label43 As VBLibrary.VB6Label
    Public WithEvents Frame29 As VBLibrary.VB6Frame
    Public WithEvents txeDtAcordo2 As VBLibrary.VB6MaskEdBox
    Public WithEvents txeESDtEfAcConv2 As VBLibrary.VB6MaskEdBox
    Public WithEvents txeEScompAcConv2 As VBLibrary.VB6MaskEdBox
    Public WithEvents Label51 As VBLibrary.VB6Label
    Public WithEvents Label50 As VBLibrary.VB6Label
    Public WithEvents Label49 As VBLibrary.VB6Label
#End Region
End Class
