''' <summary>
''' Has the same fields as TD_Lotacao: Short Rub, Double Refer and Double Valor.
''' </summary>
Structure TD_Filial
    Dim Rub As Short
    Dim Refer As Double
    Dim Valor As Double
End Structure
