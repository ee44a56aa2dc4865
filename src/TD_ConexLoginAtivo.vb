''' <summary>
''' Public record: FonteDados, UserID and CodEmpresa are strings; NroEstacao and UsrNivel are Short.
''' </summary>
Public Structure TD_ConexLoginAtivo
    Dim FonteDados As String
    Dim NroEstacao As Short
    Dim UserID As String
    Dim UsrNivel As Short
    Dim CodEmpresa As String
End Structure
