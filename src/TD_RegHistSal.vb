''' <summary>
''' One history row with DataAlt as Object, whose last four fields match TD_RegHistGrat field for
''' field.
''' </summary>
Friend Structure TD_RegHistSal
    Dim CodPessoa As Integer
    Dim DataAlt As Object
    Dim Cargo As Short
    Dim Denom As String
    Dim Nivel As Short
    Dim Valor As Double
    Dim Motivo As String
    Dim Empresa As String
    Dim Filial As Short
    Dim Matricula As Integer
    Dim Registro As Integer
End Structure
