' Designer-generated partial form derived from VBLibrary.VB6Form that keeps form-level state in
' private fields (Short, Integer, Double, Boolean and String values plus a TD_ParamPessoa) and
' exposes cmdPlist, a control array of command buttons.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class f76SelRescisaoColetivaNew
    Inherits VBLibrary.VB6Form

#Region "Estruturas, Constantes e Atributos"

    Dim liFilial As Short
    Dim iCondicao As Short
    Dim ArqMsg As Short
    Dim FlagErro As Boolean
    Dim lNroMatric As Integer
    Dim iAvosFV As Double
    Dim iAvosFP As Short
    Dim iAvos13 As Short
    Dim iTServico As Short
    Dim iDiasFimCtr As Short
    Dim llCompetResc As Integer
    Dim DT As TD_ParamPessoa
    Dim ldInIAqs As String
    Dim ldFimAqs As String

#End Region

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public cmdPlist As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)

End Class
