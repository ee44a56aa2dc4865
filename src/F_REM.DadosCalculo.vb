' Loads the data a payroll calculation needs for one person or one company from the database on
' HSIS.BDConexao, and reads or writes one registry option. Each routine builds its SQL text, takes
' values from the returned recordset, closes it and sets it to Nothing. Results go into structures
' passed by reference, the module-level vRubHora array, or return codes. The dependent count and
' the parameter check read period and payroll values kept in CR77Lib (the PC_ values), so those
' must be set before these routines are called. Failures leave zeroed or default results rather
' than raising errors to the caller.
Option Strict Off
Option Explicit On
Imports ADODB
Imports VB = Microsoft.VisualBasic
Imports VBLibrary.VB6Methods
Imports VBLibrary.VB6VariantMethods

Partial Module F_REM

    '=========================================
    ' Dados para Cálculo de Pessoa
    '-----------------------------------------
    '* History:
    '* #001# - Alteração na inicialização do parâmetro TpJornada
    '* #002# - Busca tb PerAquisitivoLP para controle de Licença Prêmio      - LIC001
    '-----------------------------------------
    Public Sub F_sGetDatasPess(ByRef datas As TD_ParamPessoa)
        Dim oAdo As Recordset
        Dim sSql As String

        On Error Resume Next

        ' These defaults are what the caller gets when the person has no matching row: empty
        ' dates, 44 weekly hours and journey type 0.
        datas.dtIniAqs = String.Empty
        datas.dtAdmis = String.Empty
        datas.dtTCtr = String.Empty

        datas.Horario.QHSem = 44
        datas.Horario.TpJornada = 0

        'Alterado para trazer tb. datas.Adm e dtTCtr
        sSql = "SELECT pffPerAquisitivo,pfuDtInicioContrato, pfuDtTerminoContrato, pfuDtTermProrrogContr, GH.CHSemanal,H.TipoJornada "
        ' The extra column is selected only for this CustomID, so the read further down must test
        ' the same condition or the field will not exist in the recordset.
        If HSIS.CustomID = "CST0139" Then
            sSql = sSql & " , pffPerAquisitivoLP "
        End If
        sSql = sSql & " FROM  PESSOA_FUNC,PESSOA_FIS_FUNC,RGL_HORARIO H,RGL_GRUPO_HORARIO GH"
        sSql = sSql & " WHERE pfuCodPessoa=pffCodPessoa"
        sSql = sSql & " AND pffCodHorario=H.CodHorario"
        sSql = sSql & " AND H.CodEmpresa=GH.CodEmpresa"
        sSql = sSql & " AND H.CodGrupo=GH.CodGrupo"
        sSql = sSql & " AND H.CodEmpresa='" & Replace(P_EmpHorar, "'", "''") & "'"
        ' datas.lCodPess must already be filled by the caller, because it is the only person
        ' filter.
        sSql = sSql & " AND pfuCodPessoa=" & CStr(datas.lCodPess)

        ' Only the first row returned is used.
        oAdo = HSIS.BDConexao.Execute(sSql)

        If Not oAdo.EOF Then
            ' The acquisition period start falls back to the contract start date when
            ' pffPerAquisitivo is null.
            datas.dtIniAqs = Format6(If(IsDBNull(oAdo!pffPerAquisitivo.Value), oAdo!pfuDtInicioContrato.Value, oAdo!pffPerAquisitivo.Value), "dd/mm/yyyy")
            If HSIS.CustomID = "CST0139" Then
                datas.dtIniAqsLP = Format6(oAdo!pffPerAquisitivoLP.Value, "dd/mm/yyyy")
            End If

            datas.dtAdmis = oAdo!pfuDtInicioContrato.Value
            datas.dtTCtr = If(IsDBNull(oAdo!pfuDtTerminoContrato.Value), "", oAdo!pfuDtTerminoContrato.Value)

            ' Putting 0 in front turns the field into text that still converts to a number, so 40
            ' becomes "040" and a missing value becomes "0".
            datas.Horario.QHSem = CR77Lib.oLib.CR_fFormataValor(0 & oAdo!CHSemanal.Value)
            datas.Horario.TpJornada = 0 & oAdo!TipoJornada.Value

            ' Acerta a data de termino de prorrogação contratual buscada da pessoa 
            datas.dtTProCtr = If(IsDBNull(oAdo.Fields("pfuDtTermProrrogContr").Value), "", oAdo!pfuDtTermProrrogContr.Value)
        End If

        oAdo.Close()
        'UPGRADE_NOTE: Object oAdo may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
        oAdo = Nothing

    End Sub

    '-----------------------------------------
    ' Carrega Número de Dependentes de IRRF/Sal.Fam
    ' Param.: Cod.Pessoa, Intervalo de comparação da data inicial
    '-----------------------------------------
    Public Sub F_sGetNroDepTrib(pCodPessoa As Integer, pData As String,
                                ByRef DP As TD_DepTrib)

        On Error GoTo L3

        Dim sSql As String = "SELECT D.*, TD.*, SF.* "
        Dim sData As Object = Nothing
        Dim sNasc As Object = Nothing
        Dim nIdade As Short
        Dim nMes As Short

        Dim oAdo As Recordset = Nothing

        ' Both counters start at zero so that an empty result, a failed translation or an error
        ' all report no dependents.
        DP.NroIR = 0
        DP.NroSF = 0

        sSql = sSql & " FROM ((DEPENDENTE D INNER JOIN TIPO_DEPEND TD"
        sSql = sSql & "   ON D.depTipoDepend=TD.tdpTipoDepend)"
        sSql = sSql & " LEFT JOIN DEPENDENTE_SAL_FAMILIA SF"
        ' The @ and % markers are left in the text for CR_Traduz to turn into the SQL that is
        ' actually executed.
        sSql = sSql & "   ON (D.depCodPessoa=SF.dsfCodPessoa@ "
        sSql = sSql & "   AND D.depNroDepend=SF.dsfNroDepend@))"
        sSql = sSql & " WHERE D.depCodPessoa=%" & CStr(pCodPessoa)
        sSql = sSql & " AND (TD.tdpValidoIRRF=%1 OR TD.tdpValidoSF=%1)"
        sSql = sSql & " ORDER BY D.depNroDepend ASC"

        With CR77Lib.oSQL
            If .CR_Traduz(sSql) Then
                oAdo = HSIS.BDConexao.Execute(.CR_SQLGerado)
                'UPGRADE_NOTE: Object .CR_SQLGerado may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
            Else
                ' When translation fails, the jump to L2 leaves oAdo as Nothing, so the close is
                ' skipped.
                CR77Lib.oErr.CR_ExibeErros(1019, .CR_MsgErro & vbNewLine & .CR_SQLGerado, 16, "Carrega Dependentes IR/SF", 0)
                GoTo L2
            End If
        End With

        If Not oAdo.EOF Then
            While Not oAdo.EOF
                If oAdo!tdpValidoIRRF.Value = 1 Then

                    ' A nonzero age limit counts the dependent only if born on or after the date
                    ' that is nIdade years before pData. With limit 21 and pData 15/03/2024 the
                    ' cut-off is 15/03/2003, so a birth on 20/05/2003 counts and one on 10/01/2003
                    ' does not. A limit of 0 counts every dependent.
                    nIdade = oAdo!tdpIRRFLimiteIdade.Value
                    sNasc = oAdo!depDataNascDep.Value

                    If nIdade <> 0 Then
                        sData = DateAdd6("yyyy", CDbl(nIdade * -1), pData)

                        ' Dates are compared as yyyy/mm/dd text, because in that layout text order
                        ' matches date order.
                        If Format6(sNasc, "yyyy/mm/dd") >= Format6(sData, "yyyy/mm/dd") Then
                            DP.NroIR += 1
                        End If
                    Else
                        DP.NroIR += 1
                    End If
                End If
                If oAdo!tdpValidoSF.Value = 1 Then

                    ' A family-allowance dependent discharged before the start of the original
                    ' validity period is skipped.
                    If Not IsDBNull(oAdo!dsfDtBaixa.Value) Then
                        If Format6(oAdo!dsfDtBaixa.Value, "yyyy/mm/dd") < Format6(CR77Lib.PC_dDtIniVigOrig, "yyyy/mm/dd") Then GoTo L1
                    End If

                    nMes = False
                    ' A suspension that starts on or before the end of the period excludes the
                    ' dependent unless there is a reinstatement date inside the period.
                    If (Not IsDBNull(oAdo!dsfDtSuspSF.Value)) AndAlso
                       (Format6(oAdo!dsfDtSuspSF.Value, "yyyy/mm/dd") <= Format6(CR77Lib.PC_dDtFimVigOrig, "yyyy/mm/dd")) Then

                        If IsDBNull(oAdo!dsfDtReinSF.Value) Then
                            GoTo L1
                        ElseIf Format6(oAdo!dsfDtReinSF.Value, "yyyy/mm/dd") > Format6(CR77Lib.PC_dDtFimVigOrig, "yyyy/mm/dd") Then
                            GoTo L1
                        End If

                        ' A reinstatement inside the period adds the months of suspension on top
                        ' of the single count. If the suspension was on 10/01 and the
                        ' reinstatement on 20/03, DateDiff gives 2, so NroSF grows by 3. A
                        ' reinstatement before the period start adds nothing extra.
                        If Format6(oAdo!dsfDtReinSF.Value, "yyyy/mm/dd") >= Format6(CR77Lib.PC_dDtIniVigOrig, "yyyy/mm/dd") Then
                            nMes = DateDiff6("m", oAdo!dsfDtSuspSF.Value, oAdo!dsfDtReinSF.Value)
                            If nMes < 0 Then
                                nMes = 0
                            End If
                        End If
                    End If

                    nIdade = oAdo!tdpSFLimiteIdade.Value
                    sNasc = oAdo!depDataNascDep.Value

                    If nIdade <> 0 Then
                        sData = DateAdd6("yyyy", CDbl(nIdade * -1), pData)

                        If Format6(sNasc, "yyyy/mm/dd") >= Format6(sData, "yyyy/mm/dd") Then
                            DP.NroSF += 1
                            DP.NroSF += nMes
                        Else
                            ' A dependent past the age limit still counts when the birth falls in
                            ' the same year and month as the cut-off date. With a limit of 14 and
                            ' pData 15/03/2024 the cut-off is 15/03/2010, so a birth on 05/03/2010
                            ' (201003 = 201003) still counts.
                            If (CInt(CStr(Year(sData)) & Format6(Month(sData), "0#"))) = _
                                (CInt(CStr(Year(CDate(Format6(sNasc, "dd/mm/yyyy")))) & Format6(Month(sNasc), "0#"))) _
                            Then
                                DP.NroSF += 1
                                DP.NroSF += nMes
                            End If
                        End If
                    Else
                        DP.NroSF += 1
                        DP.NroSF += nMes
                    End If
                End If
L1:
                oAdo.MoveNext()
                ' Lets pending window events run between rows.
                DoEvents6()
            End While
        End If

L2:
        If Not oAdo Is Nothing Then
            oAdo.Close()
        End If
        'UPGRADE_NOTE: Object oAdo may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
        oAdo = Nothing
        Exit Sub
L3:
        ' Any runtime error is reported, both counts are zeroed, and the code resumes at L2 so the
        ' recordset is still closed.
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 16, "Carrega Dependentes IR/SF")
        DP.NroIR = 0
        DP.NroSF = 0
        Resume L2
    End Sub

    '------------------------------------------
    ' Monta Vetor de Códigos de Rubrica de Horas
    '------------------------------------------
    Public Sub F_sMontaVetorRubHora()

        On Error GoTo L1

        Dim sSql As String
        Dim oAdo As Recordset
        Dim i As Short

        sSql = "SELECT rubCodigoRubrica FROM RUBRICA "

        ' Starting with one slot means vRubHora always has at least element 0, even when no code
        ' is found.
        ReDim vRubHora(0)

        ' Both spellings of the reference type are matched explicitly.
        sSql = sSql & " WHERE rubTipoReferencia='Hs'"
        sSql = sSql & " OR rubTipoReferencia='HS'"
        sSql = sSql & " ORDER BY rubCodigoRubrica ASC"

        oAdo = HSIS.BDConexao.Execute(sSql)

        If Not oAdo.EOF Then
            i = 0
            Do While Not oAdo.EOF

                ' Row 0 fills the existing slot, and each later row grows the array by one while
                ' keeping the earlier codes.
                If i > 0 Then
                    ReDim Preserve vRubHora(i)
                End If
                vRubHora(i) = oAdo!RubCodigoRubrica.Value
                i += 1
                oAdo.MoveNext()
                DoEvents6()
            Loop
        End If

L0:
        If Not oAdo Is Nothing Then
            oAdo.Close()
        End If
        'UPGRADE_NOTE: Object oAdo may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
        oAdo = Nothing
        Exit Sub
L1:
        ' Any error, including i going past the Short range, resets the array to a single empty
        ' slot before cleanup.
        ReDim vRubHora(0)
        Resume L0
    End Sub

    '============================================================================
    ' Le ou grava o modo de movimento (Classica ou Mensal) no registry
    '
    ' pModo=0-> Le do registry o valor
    ' pModo=1-> Grava o modo ou de Classica ou de Mensal passado por pArg
    ' Retorno (pModo=0): modo lido do registry
    ' Retorno (pModo=1): True , se gravou o registry
    '                  : False, se nao gravou o registry
    '============================================================================
    Public Function F_fSetModoMovimento(pModo As crEnumOpRegistry,
                                        Optional pArg As Short = 0) As Short
        Dim sRet As String = ""

        ' Zero reads the value; any other pModo writes pArg.
        If pModo = 0 Then
            'trata leitura do inifile
            With CR77Lib.oRegistry
                .CR_HKEY = CRRegMgr80.crEnumTipoHKEY.HKEY_LOCAL_MACHINE
                .CR_PermanentKey = "SOFTWARE"
                ' The key lives under HKEY_LOCAL_MACHINE\SOFTWARE, in a subkey that includes
                ' HSIS.VERSAO, so each version keeps its own setting.
                .CR_SubKey = "Mitadex\" & HSIS.VERSAO

                sRet = .CR_LeValor("Opcoes", "ModoMovimento")
                ' A missing or non-numeric value gives Val 0. Anything outside 0 to 1 is also
                ' forced to 0, so a stored "7" reads as 0.
                If (Val(sRet) < 0 Or Val(sRet) > 1) Then
                    sRet = 0
                End If
            End With

            Return Val(sRet)

        Else
            'trata gravação do inifile
            sRet = CStr(pArg)
            ' The argument is clamped the same way, so pArg 5 writes "0".
            If (Val(sRet) < 0 Or Val(sRet) > 1) Then
                sRet = 0
            End If

            'alterando ModoMovimento permanentemente no Registry
            With CR77Lib.oRegistry
                .CR_HKEY = CRRegMgr80.crEnumTipoHKEY.HKEY_LOCAL_MACHINE
                .CR_PermanentKey = "SOFTWARE"
                .CR_SubKey = "Mitadex\" & HSIS.VERSAO

                ' The registry manager's write result is returned as the function's Short result.
                Return .CR_GravaValor("Opcoes", "ModoMovimento", CStr(sRet))
            End With
        End If
    End Function

    '==========================================================
    ' Retorna: True -> Empresa tem Parametros de Calculo
    '          False-> Empresa não tem
    '==========================================================
    Public Function F_fEmpresaTemParamCalc(pEmp As String) As Short
        Dim sSql As String
        Dim oAdoPF As Recordset
        On Error GoTo L1

        sSql = "SELECT pclCodEmpresa, pclReserva "
        ' The result is really a Short code: 0 means no row, 1 means the row exists, 2 means
        ' pclReserva starts with "1", and -1 means an error.
        F_fEmpresaTemParamCalc = False
        sSql = sSql & " FROM PARAMCALC"
        sSql = sSql & " WHERE pclCodEmpresa ='" & Replace(pEmp, "'", "''") & "'"
        sSql = sSql & " AND pclCodFolha='" & Replace(CR77Lib.PC_sTpFolha, "'", "''") & "'"
        ' The row must match the company and the current payroll type, start-of-validity date,
        ' competence and complementary flag held in CR77Lib, and it must have pclValidFolha 0.
        sSql = sSql & " AND pclDtInicVigencia=" & CR77Lib.oLib.CR_fFormatData(CR77Lib.PC_dDtIniVig, HSIS.BDClasse)
        sSql = sSql & " AND pclDataCompetencia=" & CStr(CR77Lib.PC_lCompetencia)
        sSql = sSql & " AND pclCaracFolha=" & CStr(CR77Lib.PC_iFolhaComplem)
        sSql = sSql & " AND pclValidFolha=0"

        oAdoPF = HSIS.BDConexao.Execute(sSql)


        If Not oAdoPF.EOF Then

            If Not IsDBNull(oAdoPF!pclReserva.Value) Then
                'Está colocado que vai ser analisado só o primeiro caracter
                If Left(oAdoPF!pclReserva.Value, 1) = "1" Then
                    F_fEmpresaTemParamCalc = 2
                Else
                    F_fEmpresaTemParamCalc = 1
                End If
            Else
                F_fEmpresaTemParamCalc = 1
            End If

        End If

L0:
        If Not oAdoPF Is Nothing Then
            oAdoPF.Close()
        End If

        'UPGRADE_NOTE: Object oAdoPF may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
        oAdoPF = Nothing
        Exit Function
L1:
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Verif. Parâmetros da Folha")
        ' -1 keeps a failed query apart from a company that simply has no parameters.
        F_fEmpresaTemParamCalc = -1
        Resume L0

    End Function

End Module
