Option Strict Off
Option Explicit On

''' <summary>
''' Small shared helpers of the program's forms (MDILantalia, f77ConsigaLinxRelatorio).
''' </summary>
Friend Class o77CRLib

    ''' <summary>
    ''' Value of a recordset field, with NULL given back as 0 for a numeric column (callers format
    ''' and convert it as a number) and as Nothing otherwise, which a caller's conversion turns
    ''' into "" or the empty date.
    ''' </summary>
    Public Function GetDBValue(ByVal pCampo As ADODB.Field) As Object
        If pCampo Is Nothing Then Return Nothing
        If IsDBNull(pCampo.Value) Then
            Select Case pCampo.Type
                Case ADODB.DataTypeEnum.adSmallInt, ADODB.DataTypeEnum.adInteger, ADODB.DataTypeEnum.adBigInt, ADODB.DataTypeEnum.adDouble, ADODB.DataTypeEnum.adNumeric
                    Return 0
            End Select
            Return Nothing
        End If
        Return pCampo.Value
    End Function

End Class
