''' <summary>
''' Holds a Short CodTipo code with its DenTipo string.
''' </summary>
Structure TD_ESTipoCategoria
    Dim CodTipo As Short
    Dim DenTipo As String
End Structure
