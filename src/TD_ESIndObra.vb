''' <summary>
''' Pairs a Short CodTipo with the string DenTipo.
''' </summary>
Structure TD_ESIndObra
    Dim CodTipo As Short
    Dim DenTipo As String
End Structure
