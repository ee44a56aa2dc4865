Option Strict Off
Option Explicit On

''' <summary>
''' Older name of o77ParametroCalculo (B_FiltrosDemIndiv): the payroll selections of a company in
''' a competência (PARAMCALC), read the same way.
''' </summary>
Friend Class oParamCalculo
    Inherits o77ParametroCalculo
End Class
