' Stand-in for the maker's ModCodigo: the module codes. REM (Remuneração, this program) is 6,
' the module number the code itself passes for its own options and resources
' (oFAD.CR_fGetOpcaoModulo(6, ...), CR_f76BuscaPrivilegios(6, "M06...", 1)).
Option Strict Off
Option Explicit On

Namespace Global.ModCodigo

    Public Module ModCodigoValores
        Public Const [REM] As Integer = 6
    End Module

End Namespace
