Structure TD_HmlgCodigos

    Dim Tipo As Short
    ''' <summary>
    ''' Codigo is String, so leading zeros are kept.
    ''' </summary>
    Dim Codigo As String
    Dim Descricao As String
    Dim Sit As Short
    'Sit  1=Padrão da Receita Federal do Brasil
    '     2=Cadastrado pelo usuário (Mitadex/Web)

End Structure
