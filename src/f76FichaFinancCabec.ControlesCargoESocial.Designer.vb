Imports VBLibrary

Partial Class f76FichaFinancCabec
    Inherits VB6Form
#Region "Windows Form Designer generated code "
    Public WithEvents lblTabSalVig As VB6Label
    Public WithEvents txCdCargo As VB6TextBox
    Public WithEvents txSalario As VB6TextBox
    Public WithEvents cmdPlist_001 As VB6CommandButton
    Public WithEvents lblGrupo As VB6Label
    Public WithEvents Label30 As VB6Label
    Public WithEvents Label27 As VB6Label
    Public WithEvents lblClasse As VB6Label
    Public WithEvents Label26 As VB6Label
    Public WithEvents lblNivel As VB6Label
    Public WithEvents lblCargo As VB6Label
    Public WithEvents Label2 As VB6Label
    Public WithEvents Label16 As VB6Label
    Public WithEvents SSTab1_TabPage2 As System.Windows.Forms.TabPage
    Public WithEvents Frame2 As VB6Frame
    Public WithEvents txNroMatric As VB6TextBox
    Public WithEvents txNroReg As VB6TextBox
    Public WithEvents cmdPlist_012 As VB6CommandButton
    Public WithEvents cmdPlist_000 As VB6CommandButton
    Public WithEvents txNroFilial As VB6TextBox
    Public WithEvents txCodEmpresa As VB6TextBox
    Public WithEvents txHsFis As VB6TextBox
    Public WithEvents txHsDia As VB6TextBox
    Public WithEvents txDepSF As VB6TextBox
    Public WithEvents txDepIR As VB6TextBox
    Public WithEvents Label25 As VB6Label
    Public WithEvents Label1 As VB6Label
    Public WithEvents Label9 As VB6Label
    Public WithEvents Label8 As VB6Label
    Public WithEvents Label6 As VB6Label
    Public WithEvents Label10 As VB6Label
    Public WithEvents Label11 As VB6Label
    Public WithEvents Label12 As VB6Label
    Public WithEvents frESocial As VB6Frame
    Public WithEvents cbESIndMV As VB6ComboBox
    Public WithEvents cbESIndSimples As VB6ComboBox
    Public WithEvents txESCodCateg As VB6TextBox
    Public WithEvents cmdPlist_039 As VB6CommandButton
    Public WithEvents txESGrauExp As VB6TextBox
    Public WithEvents cmdPlist_040 As VB6CommandButton
    Public WithEvents Label66 As VB6Label
    Public WithEvents Label67 As VB6Label
    Public WithEvents Label68 As VB6Label
    Public WithEvents lblESCodCateg As VB6Label
    Public WithEvents Label70 As VB6Label
    Public WithEvents lblESGrauExp As VB6Label
    Public WithEvents SSTab1_TabPage3 As System.Windows.Forms.TabPage
    Public WithEvents Frame3 As VB6Frame
    Public WithEvents cmdPlist_020 As VB6CommandButton
    Public WithEvents txCdCargoOrig As VB6TextBox
    Public WithEvents cmdPlist_019 As VB6CommandButton
    Public WithEvents txCdLotacOrig As VB6TextBox
    Public WithEvents cmdPlist_018 As VB6CommandButton
    Public WithEvents txCdGRPSOrig As VB6TextBox
    Public WithEvents txNroMatricOrig As VB6TextBox
    Public WithEvents cmdPlist_017 As VB6CommandButton
    Public WithEvents cmdPlist_016 As VB6CommandButton
    Public WithEvents txNroFilialOrig As VB6TextBox
    Public WithEvents txCodEmpresaOrig As VB6TextBox
    Public WithEvents cmdPlist_042 As VB6CommandButton
    Public WithEvents txESGrauExpOrig As VB6TextBox
    Public WithEvents cmdPlist_041 As VB6CommandButton
    Public WithEvents txESCodCategOrig As VB6TextBox
    Public WithEvents cbESIndSimplesOrig As VB6ComboBox
    Public WithEvents cbESIndMVOrig As VB6ComboBox
    Public WithEvents Label45 As VB6Label
    Public WithEvents lblCargoOrig As VB6Label
    Public WithEvents lblLotacOrig As VB6Label
    Public WithEvents Label42 As VB6Label
    Public WithEvents Label41 As VB6Label
    Public WithEvents lblCdGrpsOrig As VB6Label
#End Region 
End Class
