''' <summary>
''' CodEmp, Agrup, Nome and UltSituacao are String; FilChave, Filial and Cand are Short; NroMatr and
''' CodPessoa are Integer.
''' </summary>
Structure TD_MatrExterna
    Dim CodEmp As String
    Dim FilChave As Short
    Dim Filial As Short
    Dim Agrup As String
    Dim Cand As Short
    Dim NroMatr As Integer
    Dim CodPessoa As Integer
    Dim Nome As String
    Dim UltSituacao As String
End Structure
