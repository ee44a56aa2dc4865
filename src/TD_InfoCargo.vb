Structure TD_InfoCargo
    Dim Codigo As String
    Dim Nome As String
    Dim Grupo As String
    Dim Classe As String 'Para pegar a Classe do Cargo
    Dim Nivel As Short
    Dim tabela As String
    ''' <summary>
    ''' Vigencia is untyped. CodCBO is text, so leading zeros are kept.
    ''' </summary>
    Dim Vigencia
    Dim CodCBO As String
End Structure
