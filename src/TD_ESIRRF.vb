''' <summary>
''' Holds a Short CodIncid code and the DenIncid string.
''' </summary>
Structure TD_ESIRRF
    Dim CodIncid As Short
    Dim DenIncid As String
End Structure
