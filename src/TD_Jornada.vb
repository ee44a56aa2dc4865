''' <summary>
''' Six Short fields: Trabalhados, Repousos, TrabPadrao, RepPadrao and the two JorComp values.
''' </summary>
Structure TD_Jornada
    Dim Trabalhados As Short
    Dim Repousos As Short
    Dim TrabPadrao As Short
    Dim RepPadrao As Short
    Dim JorCompVtVr As Short
    Dim JorCompEfet As Short
End Structure
