' Stand-in for the maker's CR77LibErro: the answer and status constants that callers compare
' with the result of CR77Lib.oErr.CR_TrataErros (Retry = run the statement again, Resume = go
' on with the next one, the MsgBox answers Retry and Ignore) and with a data class's Retorno
' (CR_Ok = 0, the value the program's o-classes give for success).
Option Strict Off
Option Explicit On

Namespace Global.CR77LibErro

    Public Module CR77LibErroConstantes
        Public Const CR_ErroRetry As Short = MsgBoxResult.Retry
        Public Const CR_ErroResume As Short = MsgBoxResult.Ignore
        Public Const CR_Ok As Short = 0
    End Module

End Namespace
