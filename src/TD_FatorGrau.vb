''' <summary>
''' Holds String CdFator and DescFator followed by five Short fields, Peso through Reqs.
''' </summary>
Structure TD_FatorGrau
    Dim CdFator As String
    Dim DescFator As String
    Dim Peso As Short
    Dim NroGrau As Short
    Dim Pontos As Short
    Dim Exige As Short
    Dim Reqs As Short
End Structure
