''' <summary>
''' Friend value type holding six String fields, C001 through C006.
''' </summary>
Friend Structure AtualContaAgencia
    Dim C001 As String
    Dim C002 As String
    Dim C003 As String
    Dim C004 As String
    Dim C005 As String
    Dim C006 As String
End Structure
