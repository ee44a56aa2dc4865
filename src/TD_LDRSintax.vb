''' <summary>
''' Four strings, Nome through Ajuda, followed by an Integer HelpID.
''' </summary>
Structure TD_LDRSintax
    Dim Nome As String
    Dim Descricao As String
    Dim Sintaxe As String
    Dim Ajuda As String
    Dim HelpID As Integer
End Structure
