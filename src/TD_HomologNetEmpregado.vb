''' <summary>
''' Holds three strings in the order TagInicio, Informacao, TagFim.
''' </summary>
Structure TD_HomologNetEmpregado
    Dim TagInicio As String
    Dim Informacao As String
    Dim TagFim As String
End Structure
