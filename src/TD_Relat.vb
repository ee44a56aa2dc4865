''' <summary>
''' Describes one field by section and position numbers, source table, names, title, width, numeric
''' type codes, format mask and three further Short control values.
''' </summary>
Friend Structure TD_Relat
    Dim Secao As Short
    Dim NroCampoSecao As Short
    Dim NroCampo As Short
    Dim TabOrigem As String
    Dim DenomCampo As String
    Dim DenomCampoExpr As String
    Dim TituloCampo As String
    Dim TamanhoCampo As Short
    Dim TpCampo As Short
    Dim NatCampo As Short
    Dim NroFuncao As Short
    Dim CodifCmp As Short
    Dim MascFormat As String
    Dim Totaliza As Short
    Dim PagNova As Short
    Dim ControleQuebra As Short
End Structure
