''' <summary>
''' One row with a code, type and name, plus main and auxiliary Refer/Valor pairs, each with its own
''' reference-type string.
''' </summary>
Friend Structure TD_RubGrava
    Dim CodRubrica As Short
    Dim TipoRub As String
    Dim DenomRub As String
    Dim Refer As Double
    Dim Valor As Double
    Dim CmpTexto1 As String
    Dim CmpInt1 As Short
    Dim CmpInt2 As Short
    Dim ReferAux As Double
    Dim ValorAux As Double
    Dim TipoReferencia As String
    Dim TipoReferenciaAux As String
End Structure
