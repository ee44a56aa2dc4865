Imports VBLibrary

Partial Class f76SelRescisaoEditaNew
    Inherits VB6Form
#Region "Código gerado pelo Windows Form Designer "
    Public WithEvents chkDispCumprAvPrevio As VB6CheckBox

    Public WithEvents chkContrTempoParcial As VB6CheckBox

    Public WithEvents chkTipoTrabUrbanoRural As VB6CheckBox

    Public WithEvents chkSalMesAntPago As VB6CheckBox
    Public WithEvents SSTab2_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents fr13Sal As VB6Frame

    Public WithEvents txMaioresMeses13 As VB6TextBox

    Public WithEvents txQtdeMeses13 As VB6TextBox

    Public WithEvents Frame3 As VB6Frame

    Public WithEvents opForApurBase13_001 As VB6OptionButton

    Public WithEvents opForApurBase13_000 As VB6OptionButton
    Public WithEvents Frame2 As VB6Frame

    Public WithEvents opForCalcMed13_001 As VB6OptionButton

    Public WithEvents opForCalcMed13_000 As VB6OptionButton
    Public WithEvents Label2 As VB6Label

    Public WithEvents Label37 As VB6Label

    Public WithEvents Frame4 As VB6Frame
    Public WithEvents Frame6 As VB6Frame

    Public WithEvents opForCalcMedFer_000 As VB6OptionButton

    Public WithEvents opForCalcMedFer_001 As VB6OptionButton
    Public WithEvents Frame5 As VB6Frame

    Public WithEvents opForApurBaseFer_000 As VB6OptionButton

    Public WithEvents opForApurBaseFer_001 As VB6OptionButton

    Public WithEvents txQtdeMesesFer As VB6TextBox

    Public WithEvents txMaioresMesesFer As VB6TextBox

    Public WithEvents Label38 As VB6Label

    Public WithEvents Label39 As VB6Label

    Public WithEvents Frame7 As VB6Frame

    Public WithEvents txMaioresMesesAvPrv As VB6TextBox

    Public WithEvents txQtdeMesesAvPrv As VB6TextBox
    Public WithEvents Frame8 As VB6Frame

    Public WithEvents opForCalcMedAvPrv_001 As VB6OptionButton

    Public WithEvents opForCalcMedAvPrv_000 As VB6OptionButton
    Public WithEvents Label40 As VB6Label
    Public WithEvents Label41 As VB6Label


    Public WithEvents cbESCumprParcialAvPrevio As VB6ComboBox
    Public WithEvents Label60 As VB6Label

    Public WithEvents txESTpAvisoPrevioObs As VB6TextBox

    Public WithEvents cbESTpAvisoPrevio As VB6ComboBox

    Public WithEvents txESNrProcTrabalhista As VB6TextBox

    Public WithEvents txESNrAtestadoObito As VB6TextBox

    Public WithEvents cbESDiretorNaoEmpregado As VB6ComboBox

    Public WithEvents txeESDtRecebAviso As VB6MaskEdBox

    Public WithEvents txeESDtFimQuarentena As VB6MaskEdBox
    Public WithEvents Label59 As VB6Label
    Public WithEvents Label45 As VB6Label
    Public WithEvents Label47 As VB6Label
    Public WithEvents Label48 As VB6Label
    Public WithEvents Label55 As VB6Label
    Public WithEvents Label56 As VB6Label
    Public WithEvents Label57 As VB6Label
    Public WithEvents frSucessao As VB6Frame

    Public WithEvents txeESNrInscricaoCNPJSucessao As VB6MaskEdBox
    Public WithEvents Label53 As VB6Label
    Public WithEvents frCancelamentoAvisoPrevio As VB6Frame
#End Region
End Class
