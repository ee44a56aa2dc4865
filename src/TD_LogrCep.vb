''' <summary>
''' Six String fields from TpLogr to CodMun; even CodMun is kept as text.
''' </summary>
Structure TD_LogrCep
    Dim TpLogr As String
    Dim NoLogr As String
    Dim Bairro As String
    Dim Cidade As String
    Dim UnidFed As String
    Dim CodMun As String
End Structure
