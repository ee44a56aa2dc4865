''' <summary>
''' Groups Integer NrGeral, Short Ano, Mes and Dia, the string Data and a Short status.
''' </summary>
Structure TD_AjustPA
    Dim NrGeral As Integer
    Dim Ano As Short
    Dim Mes As Short
    Dim Dia As Short
    Dim Data As String
    Dim status As Short
End Structure
