''' <summary>
''' Holds String Data and Motivo with a Short Sit.
''' </summary>
Structure TD_HomologNetEmpregadoMovim
    Dim Data As String
    Dim Motivo As String
    Dim Sit As Short
End Structure
