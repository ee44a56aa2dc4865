''' <summary>
''' Has the same fields as TD_Descontos, TD_Empresa, TD_Filial and TD_Lotacao, but is a distinct
''' type.
''' </summary>
Structure TD_AuxBases
    Dim Rub As Short
    Dim Refer As Double
    Dim Valor As Double
End Structure
