Imports VBLibrary

Partial Friend Class f77RelFolhaPagResumoColunavel
    Inherits VB6Form
#Region "Windows Form Designer generated code "
    Public WithEvents picOk As VB6PictureBox
    Public WithEvents CMDialog1_old As VB6CommonDialog
    Public WithEvents frEstrLot As VB6Frame
    Public WithEvents opEstrLot_000 As VB6OptionButton
    Public WithEvents opEstrLot_001 As VB6OptionButton
    Public WithEvents txSubDvLot As VB6TextBox
    Public WithEvents cmdPLst_001 As VB6CommandButton
    Public WithEvents SSTab1 As VB6SSTab
    Public WithEvents SSTab1_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents lstEmpresa As VB6CheckedListBox
    Public WithEvents cmdSelEmpTodos As VB6CommandButton
    Public WithEvents cmdDesmEmpTodos As VB6CommandButton
    Public WithEvents Label7 As VB6Label
    Public WithEvents SSTab1_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents lstFilial As VB6CheckedListBox
    Public WithEvents cmdSelFilTodos As VB6CommandButton
    Public WithEvents cmdDesmFilTodos As VB6CommandButton
    Public WithEvents Label15 As VB6Label
    Public WithEvents SSTab1_TabPage2 As System.Windows.Forms.TabPage
    Public WithEvents ChkHabilitado_000 As VB6CheckBox
    Public WithEvents lstLotac As VB6CheckedListBox
    Public WithEvents cmdSelLotacTodos As VB6CommandButton
    Public WithEvents cmdDesmLotacTodos As VB6CommandButton
    Public WithEvents LblLotacao As VB6Label
    Public WithEvents SSTab1_TabPage3 As System.Windows.Forms.TabPage
    Public WithEvents ChkHabilitado_001 As VB6CheckBox
    Public WithEvents lstCargo As VB6CheckedListBox
    Public WithEvents cmdSelCrgTodos As VB6CommandButton
    Public WithEvents cmdDesmCrgTodos As VB6CommandButton
    Public WithEvents LblCargos As VB6Label
    Public WithEvents SSTab1_TabPage4 As System.Windows.Forms.TabPage
    Public WithEvents ChkHabilitado_002 As VB6CheckBox
    Public WithEvents lstGPS As VB6CheckedListBox
    Public WithEvents cmdDesmGPSTodos As VB6CommandButton
    Public WithEvents cmdSelGPSTodos As VB6CommandButton
    Public WithEvents Label2 As VB6Label
    Public WithEvents SSTab1_TabPage5 As System.Windows.Forms.TabPage
    Public WithEvents cmdSelTpPess As VB6CommandButton
    Public WithEvents cmdDesmTpPess As VB6CommandButton
    Public WithEvents lstTpPess As VB6CheckedListBox
    Public WithEvents Label9 As VB6Label
    Public WithEvents SSTab1_TabPage6 As System.Windows.Forms.TabPage
    Public WithEvents cmdBuscaFolhas As VB6CommandButton
    Public WithEvents grCot As VB6MSFlexGrid
    Public WithEvents Label14 As VB6Label
    Public WithEvents Label13 As VB6Label
    Public WithEvents Label10 As VB6Label
    Public WithEvents Frame3 As VB6Frame
    Public WithEvents optQbr_000 As VB6OptionButton
    Public WithEvents optQbr_005 As VB6OptionButton
    Public WithEvents optQbr_004 As VB6OptionButton
    Public WithEvents optQbr_001 As VB6OptionButton
    Public WithEvents optQbr_002 As VB6OptionButton
    Public WithEvents optQbr_003 As VB6OptionButton
    Public WithEvents Picture1 As VB6PictureBox
    Public WithEvents Label11 As VB6Label
    Public WithEvents Label12 As VB6Label
    Public WithEvents Frame1 As VB6Frame
    Public WithEvents optOrdem_001 As VB6OptionButton
    Public WithEvents optOrdem_000 As VB6OptionButton
#End Region 
End Class
