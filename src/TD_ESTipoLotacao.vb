''' <summary>
''' Holds the Short CodTipo together with its DenTipo text.
''' </summary>
Structure TD_ESTipoLotacao
    Dim CodTipo As Short
    Dim DenTipo As String
End Structure
