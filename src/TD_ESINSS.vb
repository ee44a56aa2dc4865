''' <summary>
''' Pairs a Short CodIncid with the string DenIncid.
''' </summary>
Structure TD_ESINSS
    Dim CodIncid As Short
    Dim DenIncid As String
End Structure
