''' <summary>
''' Uses the same field names, order and numeric types as TD_ParamFerias, but its nine date fields
''' are Object. Each of those can hold a Date, a String or Nothing, so it must be converted before
''' any date arithmetic or comparison.
''' </summary>
Friend Structure TD_ParamLicPremio

    Dim dtIniAqs As Object
    Dim dtFimAqs As Object
    Dim dtIniUsu As Object
    Dim dtFimUsu As Object
    Dim dtRet As Object
    Dim dtPag As Object
    Dim dtNovoAqs As Object
    Dim FMes As Single
    Dim FMesS As Single
    Dim FMesSS As Single
    Dim TemAb As Short
    Dim Tem13 As Short
    Dim DGozo As Single
    Dim Abono As Single
    Dim Periodo As Short
    Dim DirEfet As Single
    Dim DirMax As Single
    Dim Faltas As Short
    Dim DPerdidos As Short
    Dim Saldo As Single
    Dim Antecip As Single
    Dim Licenca As Single
    Dim dtIniLic As Object
    Dim dtFimLic As Object
    Dim TratPAQ As Short
    Dim CalcFixo As Short
    Dim DirProg As Single

End Structure
