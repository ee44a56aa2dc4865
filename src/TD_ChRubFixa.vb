''' <summary>
''' DataIni has no declared type, so it is Object; every other field is Short, Integer or String.
''' </summary>
Structure TD_ChRubFixa
    Dim Ordem As Short
    Dim DataIni
    Dim Rubrica As Short
    Dim Empresa As String
    Dim Filial As Short
    Dim CodPess As Integer
    Dim Cargo As String
    Dim Sindic As String
    Dim LOTACAO As String
    Dim NroVezes As Short
    Dim NroDesc As Short
End Structure
