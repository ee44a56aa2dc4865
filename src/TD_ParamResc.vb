''' <summary>
''' Bundles dates held as Strings, amounts as Single, counts and switches as Short, and CodMotivo
''' and the Causa-prefixed codes as Strings, with no behaviour of its own.
''' </summary>
Friend Structure TD_ParamResc

    Dim dtIniAvi As String
    Dim dtFimAvi As String
    Dim DTPagto As String
    Dim dtResc As String
    Dim DiasAviso As Single
    Dim AvInden As Short
    Dim TServico As Short
    Dim AvFerVenc As Single
    Dim AvFerProp As Single
    Dim Av13Sal As Single
    Dim CausaRsc As String
    Dim DiasFimCtr As Short         ' hodiernamente não utilizado no lantalia
    Dim CodMotivo As String
    Dim CausaFGTS As String
    Dim CausaRAIS As String
    Dim CausaCAGED As String

End Structure
