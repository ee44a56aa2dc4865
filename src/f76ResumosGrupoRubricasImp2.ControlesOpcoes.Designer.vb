Imports VBLibrary

Partial Friend Class f76ResumosGrupoRubricasImp2
    Inherits VBLibrary.VB6Form
#Region "Métodos Windows Form Designer"

    Public WithEvents CmdDesTodasFolhas As VB6CommandButton
    Public WithEvents CmdSelTodasFolhas As VB6CommandButton
    Public WithEvents CMDialog1_old As VB6CommonDialog
    Public WithEvents Frame10 As VB6Frame
    Public WithEvents ChkExpTxt As VB6CheckBox
    Public WithEvents chk19Colunas As VB6CheckBox
    Public WithEvents Frame2 As VB6Frame
    Public WithEvents optOpc_000 As VB6OptionButton
    Public WithEvents optOpc_001 As VB6OptionButton
    Public WithEvents optOpc_002 As VB6OptionButton
    Public WithEvents optOpc_003 As VB6OptionButton
    Public WithEvents cbGrupo As VB6ComboBox
    Public WithEvents Frame4 As VB6Frame
    Public WithEvents OptAb_000 As VB6OptionButton
    Public WithEvents OptAb_001 As VB6OptionButton
    Public WithEvents Picture1 As VB6PictureBox
    Public WithEvents Label21 As VB6Label
    Public WithEvents Label20 As VB6Label
    Public WithEvents chkTotal As VB6CheckBox
    Public WithEvents chkSelLotac As VB6CheckBox
    Public WithEvents Frame9 As VB6Frame
    Public WithEvents txDataPgto_000 As VB6MaskEdBox
    Public WithEvents txDataPgto_001 As VB6MaskEdBox
    Public WithEvents Label19 As VB6Label
    Public WithEvents Label11 As VB6Label
    Public WithEvents picOk As VB6PictureBox
    Public WithEvents Frame8 As VB6Frame
    Public WithEvents cmdBuscaFolhas As VB6CommandButton
    Public WithEvents txeCompet_000 As VB6MaskEdBox
    Public WithEvents txeCompet_001 As VB6MaskEdBox
    Public WithEvents Label18 As VB6Label
    Public WithEvents Label17 As VB6Label
    Public WithEvents chkMO As VB6CheckBox
    Public WithEvents txCodGRPS As VB6TextBox
    Public WithEvents cmdPLst_006 As VB6CommandButton
    Public WithEvents chkPagNova As VB6CheckBox
    Public WithEvents Frame7 As VB6Frame
    Public WithEvents cmdPLst_005 As VB6CommandButton
    Public WithEvents txSubDvCC As VB6TextBox
    Public WithEvents opEstrCC_001 As VB6OptionButton
    Public WithEvents opEstrCC_000 As VB6OptionButton
    Public WithEvents txNomeCentroCusto As VB6TextBox
    Public WithEvents cmdPLst_003 As VB6CommandButton
    Public WithEvents Frame6 As VB6Frame
    Public WithEvents opCriQbr_001 As VB6OptionButton
    Public WithEvents opCriQbr_000 As VB6OptionButton
    Public WithEvents opCriQbr_002 As VB6OptionButton
    Public WithEvents Frame5 As VB6Frame
    Public WithEvents ChkAgrupCPF As VB6CheckBox
    Public WithEvents opOrdem_003 As VB6OptionButton
    Public WithEvents opOrdem_002 As VB6OptionButton
    Public WithEvents opOrdem_001 As VB6OptionButton
    Public WithEvents opOrdem_000 As VB6OptionButton
    Public WithEvents Frame1 As VB6Frame
    Public WithEvents opRel_001 As VB6OptionButton
    Public WithEvents opRel_000 As VB6OptionButton
    Public WithEvents cmdPLst_000 As VB6CommandButton
    Public WithEvents cmdPLst_004 As VB6CommandButton
    Public WithEvents Frame3 As VB6Frame
    Public WithEvents ChkDesprezaFilial As VB6CheckBox
    Public WithEvents opRes_000 As VB6OptionButton
    Public WithEvents opRes_001 As VB6OptionButton
    Public WithEvents opRes_002 As VB6OptionButton
    Public WithEvents subTitulo As VB6TextBox
    Public WithEvents txDenomGrupo As VB6TextBox
    Public WithEvents PL1 As CRPLst80.PL
    Public WithEvents frMoedaAlt As VB6Frame
    Public WithEvents cmdPLst_002 As VB6CommandButton
    Public WithEvents txCodIndic As VB6TextBox
#End Region
End Class
