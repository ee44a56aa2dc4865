Imports VBLibrary

Partial Class f77DialogoCalculoSelEmp
    Inherits VBLibrary.VB6Form

    Public WithEvents Frame1 As VB6Frame
    Public WithEvents GlobalBar As VB6ProgressBar
    Public WithEvents ProgresBar As VB6ProgressBar
    Public WithEvents lblProcesso As VB6Label
    Public WithEvents lblOperacao As VB6Label
    Public WithEvents Slider1 As VB6Slider
    Public WithEvents Timer1 As VB6Timer
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents Picture1 As VB6PictureBox
    Public WithEvents Label4 As VB6Label
    Public WithEvents Label3 As VB6Label
    Public WithEvents stBar As VB6StatusBar
    Public WithEvents SSTab1 As VB6SSTab
    Public WithEvents SSTab1_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents cmdCancela As VB6CommandButton
    Public WithEvents frProcessamento As VB6Frame
    Public WithEvents txeDataProcessamento As VB6MaskEdBox
    Public WithEvents Label19 As VB6Label
    Public WithEvents chkDepura As VB6CheckBox
    Public WithEvents optCalculo_001 As VB6OptionButton
    Public WithEvents optCalculo_000 As VB6OptionButton
    Public WithEvents cbFilial As VB6ComboBox
    Public WithEvents cbTpPess As VB6ComboBox
    Public WithEvents txMatrF As VB6TextBox
    Public WithEvents txMatrI As VB6TextBox
    Public WithEvents cmdPlist_003 As VB6CommandButton
    Public WithEvents cmdPlist_004 As VB6CommandButton
    Public WithEvents Label6 As VB6Label
    Public WithEvents Label5 As VB6Label
    Public WithEvents Label2 As VB6Label
    Public WithEvents PL1 As CRPLst80.PL
    Public WithEvents Label14 As VB6Label
    Public WithEvents Label7 As VB6Label
    Public WithEvents SSTab1_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents cmdPlist_009 As VB6CommandButton
    Public WithEvents txRegional As VB6TextBox
    Public WithEvents cmdPlist_008 As VB6CommandButton
    Public WithEvents txLotacFinal As VB6TextBox
    Public WithEvents frFerRestr As VB6Frame
    Public WithEvents txeDataIniRestr As VB6MaskEdBox
    Public WithEvents txeDataFimRestr As VB6MaskEdBox
    Public WithEvents Label22 As VB6Label
    Public WithEvents Label21 As VB6Label
    Public WithEvents txCodGPS As VB6TextBox
    Public WithEvents cmdPlist_007 As VB6CommandButton
    Public WithEvents frFerias As VB6Frame
    Public WithEvents txFeriasMassa As VB6TextBox
    Public WithEvents cmdPlist_006 As VB6CommandButton
    Public WithEvents txeDataFimFer As VB6MaskEdBox
    Public WithEvents txeDataIniFer As VB6MaskEdBox
    Public WithEvents chkFerData As VB6CheckBox
    Public WithEvents Label18 As VB6Label
    Public WithEvents Label12 As VB6Label
    Public WithEvents Label11 As VB6Label
    Public WithEvents frRescisao As VB6Frame
    Public WithEvents cmdPlist_005 As VB6CommandButton
    Public WithEvents txExclColet As VB6TextBox
    Public WithEvents txeDataFimRsc As VB6MaskEdBox
    Public WithEvents txeDataIniRsc As VB6MaskEdBox
    Public WithEvents chkResData As VB6CheckBox
End Class
