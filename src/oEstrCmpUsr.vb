Option Strict Off
Option Explicit On

''' <summary>
''' The name the termination documents use for o76EstrutExtCadastro: the user-defined register
''' fields of a person (BuscaValorCmpUsr), read the same way.
''' </summary>
Friend Class oEstrCmpUsr
    Inherits o76EstrutExtCadastro
End Class
