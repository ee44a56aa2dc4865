''' <summary>
''' Wraps the single String field CodCargo in a value type.
''' </summary>
Structure TD_CodCargo
    Dim CodCargo As String
End Structure
