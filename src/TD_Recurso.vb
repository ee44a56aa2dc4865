''' <summary>
''' Pairs a resource code with its privilege value, both held as text.
''' </summary>
Friend Structure TD_Recurso
    Dim CodRecurso As String
    Dim Privilegio As String
End Structure
