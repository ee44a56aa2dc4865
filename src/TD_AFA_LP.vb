''' <summary>
''' Holds DataAfastamento and DataRetorno as strings, not dates, plus the Short count DiasAfastados.
''' </summary>
Structure TD_AFA_LP
    Public DataAfastamento As String
    Public DataRetorno As String
    Public DiasAfastados As Short
End Structure
