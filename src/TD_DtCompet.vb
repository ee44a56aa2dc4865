''' <summary>
''' DataCompet is an Integer. The two Vigencia dates below are untyped Object fields.
''' </summary>
Structure TD_DtCompet
    Dim DataCompet As Integer

    '// Início da Vigencia DISSIDIO Coletivo
    Dim DtInicVigencia
    Dim DtFimVigencia
    '// Fim da Vigencia DISSIDIO Coletivo

End Structure
