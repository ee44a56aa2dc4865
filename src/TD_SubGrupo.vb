''' <summary>
''' Two structures that share CodSubGrupo and CodGrupamento. TD_SubGrupoRubr adds a CodRubrica
''' together with FtMult and FtDivisao factors.
''' </summary>
Friend Structure TD_SubGrupo
    Dim CodSubGrupo As Short
    Dim Denom As String
    Dim CodGrupamento As String
End Structure

Friend Structure TD_SubGrupoRubr
    Dim CodSubGrupo As Short
    Dim CodRubrica As Short
    Dim CodGrupamento As String
    Dim FtMult As Double
    Dim FtDivisao As Double
End Structure
