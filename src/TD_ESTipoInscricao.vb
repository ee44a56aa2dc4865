''' <summary>
''' Unlike the other code pairs, CodTipo here is a String, not a Short.
''' </summary>
Structure TD_ESTipoInscricao
    Dim CodTipo As String
    Dim DenTipo As String
End Structure
