' Stand-in for the enums of the maker's calculation-engine interface CRPDR80: the kind of
' calculation asked of the engine and the status it reports for a workstation. The values are
' chosen to fit REM_CONTROLE_CALCULO.Status as o77PDRControle uses it: 0 = waiting for the
' engine, 2 = cancel requested by the user, so EmProcesso is 1 and the finished states 3 to 5.
Option Strict Off
Option Explicit On

Namespace Global.CRPDR80

    Public Enum crEnumTipoCalculo
        tcCalcMensal = 1
        tcFerias = 2
        tcRescisao = 3
    End Enum

    Public Enum enumPDRStatus
        EmProcesso = 1
        ConcluidoSucesso = 3
        ConcluidoErro = 4
        ConcluidoCancel = 5
    End Enum

End Namespace
