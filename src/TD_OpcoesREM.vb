''' <summary>
''' Holds a single Short option, IdComposicaoMatricula.
''' </summary>
Structure TD_OpcoesREM

    Dim IdComposicaoMatricula As Short

End Structure
