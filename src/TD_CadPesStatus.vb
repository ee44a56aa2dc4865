''' <summary>
''' Pairs an Integer MATRIC with a Nome string and a Short Status.
''' </summary>
Structure TD_CadPesStatus
    Dim MATRIC As Integer
    Dim Nome As String
    Dim Status As Short
End Structure
