Option Strict Off
Option Explicit On

''' <summary>
''' Small shared helpers of the program's forms (MDILantalia, f77ConsigaLinxRelatorio).
''' </summary>
Friend Class o77CRLib

    ''' <summary>
    ''' Value of a recordset field, with NULL given back as Nothing, which a caller's conversion
    ''' turns into "", 0 or the empty date.
    ''' </summary>
    Public Function GetDBValue(ByVal pCampo As ADODB.Field) As Object
        If pCampo Is Nothing Then Return Nothing
        If IsDBNull(pCampo.Value) Then Return Nothing
        Return pCampo.Value
    End Function

End Class
