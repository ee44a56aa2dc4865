''' <summary>
''' Holds a Short type code and four strings, including dtInicio and dtFim.
''' </summary>
Friend Structure TD_ValeTransp
    Dim TpVale As Short
    Dim dtInicio As String
    Dim dtFim As String
    Dim LinCompl As String
    Dim DtPesq As String
End Structure
