''' <summary>
''' Groups one set of period parameters as bare fields with no behaviour of their own. Every date is
''' held as a String, fractional amounts as Single, and counts and switches such as TemAb and Tem13
''' as Short.
''' </summary>
Friend Structure TD_ParamFerias
    Dim dtIniAqs As String
    Dim dtFimAqs As String
    Dim dtIniUsu As String
    Dim dtFimUsu As String
    Dim dtRet As String
    Dim dtPag As String
    Dim dtNovoAqs As String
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
    Dim dtIniLic As String
    Dim dtFimLic As String
    Dim TratPAQ As Short
    Dim CalcFixo As Short
    Dim DirProg As Single

End Structure
