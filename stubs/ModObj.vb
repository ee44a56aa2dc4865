' Stand-in for the maker's ModObj enums: the kind of working day of a schedule
' (TD_CargaHoraria.TpJornada), where 0 is the normal day.
Option Strict Off
Option Explicit On

Namespace Global.ModObj

    Public Enum crEnumTpJornadaHrRig As Short
        crTpJornadaHrNorm = 0
    End Enum

End Namespace
