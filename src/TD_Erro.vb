''' <summary>
''' One error record. Tipo takes values of CRLib80.crEnumTipoErro.
''' </summary>
Structure TD_Erro
    'Código do Erro
    Dim Codigo As Integer
    'Descrição do Erro
    Dim Descricao As String
    'Tipo do Erro
    Dim Tipo As CRLib80.crEnumTipoErro
    'Onde
    Dim Onde As String
End Structure
