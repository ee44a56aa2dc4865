''' <summary>
''' Two text-only structures, both keyed by a CodAmbiente string.
''' </summary>
Friend Structure TD_SSTAmb
    Dim CodAmbiente As String
    Dim DescrAtiv As String
End Structure

Friend Structure TD_SSTAmbCodAtiv
    Dim CodAmbiente As String
    Dim CodAtivAmb As String
End Structure
