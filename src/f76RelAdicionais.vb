Friend Class f76RelAdicionais
	Inherits VBLibrary.VB6Form

    Private dset As ADODB.Recordset
    Private oRelAdc As New oRelatAdicion
    Private oParFer As New oParamFerias
    Private lsDtCompet As String = ""
    Private llCompetencia As Integer
    Private lfLoading As Boolean
    Private lCodPessoa As Integer
    Private lsCodAgrupMatr As String = ""
    Private oQH As o76CargaHoraria
    Private Report1 As New CRRelMgr80.CRGerenciadorRelatorios

    'Função para buscar  a data de admissão do servidor
    Function fGetDtAdmissao(pCodPessoa As Integer) As String

        'Variáveis para Banco de Dados
        Dim sSql As String
        Dim dbT As ADODB.Recordset

        On Error GoTo errofGetDtadm

        fGetDtAdmissao = -1

        sSql = ""
        sSql = "SELECT pfuDtInicioContrato FROM PESSOA_FUNC"
        sSql = sSql & " WHERE pfuCodPessoa = " & pCodPessoa

        dbT = HSIS.BDConexao.Execute(sSql)

        If Not dbT.EOF Then
            If Not IsDBNull(dbT.Fields("pfuDtInicioContrato").Value) Then
                fGetDtAdmissao = dbT.Fields("pfuDtInicioContrato").Value
            Else
                fGetDtAdmissao = -1
            End If
        End If

FIMfGetDtadm:
        If Not (dbT Is Nothing) Then dbT.Close()
        dbT = Nothing

        Exit Function

errofGetDtadm:
        fGetDtAdmissao = -1

        Resume FIMfGetDtadm

    End Function

    'Função para buscar  a data referência inicio Per. Aquisitivo
    Function fGetInicPerAqs(pCodPessoa As Integer) As String

        'Variáveis para Banco de Dados
        Dim sSql As String
        Dim dbT As ADODB.Recordset

        On Error GoTo errofGetInicPerAqs

        fGetInicPerAqs = ""

        sSql = ""
        sSql = "SELECT pffPerAquisitivo FROM PESSOA_FIS_FUNC"
        sSql = sSql & " WHERE pffCodPessoa = " & pCodPessoa

        dbT = HSIS.BDConexao.Execute(sSql)

        If Not dbT.EOF Then
            If Not IsDBNull(dbT.Fields("pffPerAquisitivo").Value) Then
                fGetInicPerAqs = dbT.Fields("pffPerAquisitivo").Value
            Else
                fGetInicPerAqs = ""
            End If
        End If

FIMfGetInicPerAqs:
        If Not (dbT Is Nothing) Then dbT.Close()
        dbT = Nothing

        Exit Function

errofGetInicPerAqs:
        fGetInicPerAqs = ""

        Resume FIMfGetInicPerAqs

    End Function

    'Função para buscar código do grupamento
    Public Function fGetCodGrupam(ByVal pEmp As String, ByVal pCodGrupo As Integer, ByVal pCodSubGrupo As Integer) As String
        'Guarda o comando Sql
        Dim sSql As String = ""
        Dim db As ADODB.Recordset

        On Error Resume Next

        'Conecta com a tabela GRUPAMENTO
        sSql = "SELECT * FROM GRUPAMENTO   "
        sSql = sSql & " WHERE gsgCodEmpresa = '" & Replace(pEmp, "'", "''") & "'"
        sSql = sSql & " AND gsgCodGrupo = " & pCodGrupo
        sSql = sSql & " AND gsgCodSubGrupo = " & pCodSubGrupo
        'Executa o comando SQL

        db = HSIS.BDConexao.Execute(sSql)

        'Verifica se está vazio
        If db.EOF Then
            fGetCodGrupam = ""
        Else
            fGetCodGrupam = Trim(db.Fields("gsgCodGrupamento").Value)
        End If

        If Not (db Is Nothing) Then db.Close()
        db = Nothing

    End Function

    Private Sub sImprime()
        Dim donada As Short
        Dim xRubrFalta As Short

        Dim AdcG1 As String
        Dim AdcG2 As String
        Dim AdcG3 As String
        Dim AdcG4 As String
        Dim AdcG5 As String

        Dim wsSql As String

        Dim sGrupo1 As String
        Dim sGrupo2 As String
        Dim sGrupo3 As String
        Dim sGrupo4 As String
        Dim sGrupo5 As String

        Dim wAno13s As Short
        Dim ws12mPrv As Short
        Dim wDtIniPA As String
        Dim wAnoComp As String
        Dim wAnoCompAux As Integer
        Dim wAnoI, wAnoF As Integer     'Variaveis para Data Inicial/Final
        Dim wDtAdm As String
        Dim wDtiniComp As String
        Dim wDtFimComp As String
        Dim wCodHor As String
        Dim wQH As Single
        Dim wVrD As Single
        Dim wCodRubr As Short
        Dim wLupAdc As Short
        Dim wVlrAcm As Double
        Dim wVlrAc2 As Double
        Dim wOcorAnt As Short
        Dim wLupSec As Short
        Dim wSrch As String

        On Error GoTo Trata_Erro

        'Verifica se foram digitas o(s) ano(s) para emissão do relatório de 13.Salário
        'Monta sinal do ano selecionado
        'Valida a competência
        If opTpAdic(0).Value Then
            If Val(txeAnoRef.FormattedText) < 1900 Or Val(txeAnoRef.FormattedText) > 9999 Then
                CR77Lib.oErr.CR_Msg(24, 64, "Crítica")
                txeAnoRef.SetFocus()
                Exit Sub
            End If
            'Obtem o ano de referência informado na tela e converte para String
            'Obtem o mês inicial de início/fim fo 13s de referencia
            'Obtem o mês final de início/fim do 13s de referencia
            wAnoComp = Format6(CRLib80.CRBiblioteca.GetTextBoxValue(txeAnoRef), "0000", 0, 0) & "01"
            wAnoI = wAnoComp
            wAnoComp = Format6(CRLib80.CRBiblioteca.GetTextBoxValue(txeAnoRef), "0000", 0, 0) & "12"
            wAnoF = wAnoComp
        End If

        'Verifica se foram digitados a competência para emissão do relatório de Adcionais para Aviso Prévio:
        'Monta sinal de maior/menor da competência informada
        'Valida a competência
        If opTpAdic(1).Value Then
            'Valida a competencia
            If Trim(CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet)) = "" Then
                CR77Lib.oErr.CR_Msg(130, 16, "Crítica")
                txeCompet.SetFocus()
                Exit Sub
            End If
            If CR77Lib.oLib.CR_fValidaCompetencia(txeCompet.FormattedText) = CRLib80.crEnumValCompetencia.CR_INVALIDA Then
                CR77Lib.oErr.CR_Msg(130, 16, "Crítica")
                txeCompet.SetFocus()
                Exit Sub
            End If
            'Obtem a cmpetencia informada nas telas e converte para String
            'Obtem o mês final de início/fim fo Cp. Preventivo
            'Obtem o mês inicial de início/fim do Cp. Preventivo
            wAnoF = llCompetencia

            wAno13s = Val(Strings.Left(lsDtCompet, 4))
            ws12mPrv = Val(Strings.Right(lsDtCompet, 2))
            ws12mPrv = ws12mPrv - 11
            If ws12mPrv <= 0 Then
                ws12mPrv = ws12mPrv + 12
                wAno13s = wAno13s - 1
            End If
            wAnoI = Format6(wAno13s, "0000", 0, 0) & Format6(ws12mPrv, "00", 0, 0)
        End If

        'Se a escolha for COMPLEMENTAÇÃO DE AVISO PRÉVIO ou FÉRIAS
        'Obtem a data de inicio do Periodo Aquisitivo do Funcionário para a opção
        If opTpAdic(2).Value Or opTpAdic(3).Value Then
            'Obtem a data de inicio do Periodo Aquisitivo do Funcionário
            'Verifica se o perído aquisitivo existe e é compatível

            wDtIniPA = fGetInicPerAqs(lCodPessoa)

            If wDtIniPA = "" Then
                CR77Lib.oErr.CR_Msg(337, 16, "Crítica")
                GoTo Sair_Sub
            End If
            'se for Período Aquisivitvo Anterior, substrai 1 da data de início
            If chkPerAnt.Value = vbChecked Then
                If IsDate6(wDtIniPA) Then
                    wDtIniPA = DateAdd6("yyyy", -1, wDtIniPA)
                End If
            End If
        End If


        'Obtem o mês inicial do CP.PREV.
        'Obtem o mês final de início/fim fo 13s de referencia
        'Obtem o mês final do CP.PREV.
        ' Obtem o mês inicial de início/fim do Cp.Preventivo.
        If opTpAdic(2).Value Then
            wAnoComp = Format6(Year(wDtIniPA), "0000", 0, 0) & Format6(Month(wDtIniPA), "00", 0, 0)
            wAnoI = wAnoComp
            wAno13s = Val(Strings.Left(wAnoComp, 4))
            ws12mPrv = Val(Strings.Right(wAnoComp, 2))
            ws12mPrv = ws12mPrv + 11

            If ws12mPrv > 12 Then
                ws12mPrv = ws12mPrv - 12
                wAno13s = wAno13s + 1
            End If
            wAnoF = Format6(wAno13s, "0000", 0, 0) & Format6(ws12mPrv, "00", 0, 0)
        End If
        '-------------------------------


        'Verifica se os parâmetros destinados 'as rubricas de faltas foram selecionadas
        '//////////////////////////////////////////////////////////////////////
        If opTpAdic(3).Value Then
            With oParFer
                .NroParametro = 4
                .NroOcorPar = 1
                .TotalSet = False
                .MontaSet()
                If .Retorno <> 0 Then
                    GoTo Sair_Sub
                Else
                    xRubrFalta = .Valor
                    If xRubrFalta = 0 Then
                        CR77Lib.oErr.CR_Msg(363, 16, "Crítica")
                        GoTo Sair_Sub
                    End If
                End If

                'Seta o parametro para encontrar a rubrica de Dedução de Faltas
                .NroParametro = 13
                .NroOcorPar = 1
                .MontaSet()
                If .Retorno <> 0 Then
                    donada = 0
                Else
                    donada = .Valor
                End If

                'Seta o parametro do tipo de armazenagem (horas ou dias)
                .NroParametro = 8
                .NroOcorPar = 1
                .MontaSet()
                If .Retorno <> 0 Then
                    wLupAdc = 0
                Else
                    wLupAdc = .Valor
                End If
            End With
        End If

        'Se a opção selecionada foi 'Faltas para Férias.
        If opTpAdic(3).Value Then
            If wLupAdc = 0 Then
                'Pega a competencia inicial do períoro
                wAnoComp = Format6(Year(wDtIniPA), "0000", 0, 0) & Format6(Month(wDtIniPA), "00", 0, 0)
                wAnoI = wAnoComp

                wAno13s = Val(Strings.Left(wAnoComp, 4))
                ws12mPrv = Val(Strings.Right(wAnoComp, 2))
                ws12mPrv = ws12mPrv + 11
                If ws12mPrv > 12 Then
                    ws12mPrv = ws12mPrv - 12
                    wAno13s = wAno13s + 1
                End If
                wAnoF = Format6(wAno13s, "0000", 0, 0) & Format6(ws12mPrv, "00", 0, 0)


                'Obtem o código de horário do funcionário
                wCodHor = CR77Lib.oModObj.CR_f76GetCodHorario(lCodPessoa)

                'Obtem a quantidade horaria mensal
                If oQH.CR_Busca(HSIS.BDConexao, wCodHor) Then
                    wQH = oQH.CR_QHMensal
                Else
                    wQH = 220
                End If

                If wQH > 0 Then
                    wVrD = wQH / 30
                Else
                    wVrD = 1
                End If
            Else
                wDtiniComp = wDtIniPA
                wDtFimComp = DateAdd6("yyyy", 1, wDtiniComp)
                wDtFimComp = DateAdd6("d", -1, wDtFimComp)
            End If
        End If

        'altera o mouse para a impressora
        MousePointer = vbHourglass

        'Pega os códigos dos subgrupos para poder definir as ocorrências do registro a imprimir
        '/////////////////////////////////////////////////////////////////////////////////////////

        AdcG1 = Strings.Left(CR77Lib.oModObj.CR_fGetNomeSubGrupo(CR77Lib.P_EmpRubrica, 11, 1), 11)
        AdcG2 = Strings.Left(CR77Lib.oModObj.CR_fGetNomeSubGrupo(CR77Lib.P_EmpRubrica, 11, 2), 11)
        AdcG3 = Strings.Left(CR77Lib.oModObj.CR_fGetNomeSubGrupo(CR77Lib.P_EmpRubrica, 11, 3), 11)
        AdcG4 = Strings.Left(CR77Lib.oModObj.CR_fGetNomeSubGrupo(CR77Lib.P_EmpRubrica, 11, 4), 11)
        AdcG5 = Strings.Left(CR77Lib.oModObj.CR_fGetNomeSubGrupo(CR77Lib.P_EmpRubrica, 11, 5), 11)

        'Pega os códigos ddo grupamento para saber se os subgrupos são de referencia ou monetários
        '/////////////////////////////////////////////////////////////////////////////////////////////
        sGrupo1 = UCase(fGetCodGrupam(CR77Lib.P_EmpRubrica, 11, 1))
        sGrupo2 = UCase(fGetCodGrupam(CR77Lib.P_EmpRubrica, 11, 2))
        sGrupo3 = UCase(fGetCodGrupam(CR77Lib.P_EmpRubrica, 11, 3))
        sGrupo4 = UCase(fGetCodGrupam(CR77Lib.P_EmpRubrica, 11, 4))
        sGrupo5 = UCase(fGetCodGrupam(CR77Lib.P_EmpRubrica, 11, 5))

        'se houver registro em rel. adicionais, elimina tudo
        'prepara o registro para inserção da pessoa em rel.adicionais
        With oRelAdc
            .CodEmpresa = HSIS.CodEmpresa
            .CodPessoa = lCodPessoa
            .Exclui()
        End With

        'Sintético //////////////////////////////////////////////////////////////////////////////////////////
        '/////////////////////////////////////////////////////////////////////////////////////////////////////
        If opSint(0).Value Then
            '13.Salário
            'Férias rubricas de horas e dias de faltas
            'Líquido
            'Ano de férias relativo à início de férias.  Chave Nova.
            If opTpAdic(0).Value Or opTpAdic(1).Value Or opTpAdic(2).Value Then
                wsSql = "SELECT finDataCompet, grrCodSubGrupo,"
                If HSIS.BDClasse = 4 Then
                    wsSql = wsSql & " sum(Cast(finValorReferencia as double) * grrFatorMultipl / grrFatorDivisao) AS VLR,"
                    wsSql = wsSql & " sum(Cast(finValorMonetario as double) * grrFatorMultipl / grrFatorDivisao) AS VLM"
                Else
                    wsSql = wsSql & " sum(finValorReferencia * grrFatorMultipl / grrFatorDivisao) AS VLR,"
                    wsSql = wsSql & " sum(finValorMonetario * grrFatorMultipl / grrFatorDivisao) AS VLM"
                End If
                wsSql = wsSql & " FROM FICHAFINANC_DETALHE, GRUPAMENTO_RUBRICA"
                wsSql = wsSql & " WHERE finCodPessoa = " & lCodPessoa
                wsSql = wsSql & " AND grrCodEmpresa = '" & Replace(CR77Lib.P_EmpRubrica, "'", "''") & "'"
                wsSql = wsSql & " AND grrCodGrupo = 11"
                wsSql = wsSql & " AND finCodigoRubrica = grrCodigoRubrica"
                If opTpAdic(2).Value Then
                    wsSql = wsSql & " AND finDataCompet >= " & wAnoI
                Else
                    wsSql = wsSql & " AND finDataCompet BETWEEN " & wAnoI & " AND " & wAnoF
                End If
                wsSql = wsSql & " GROUP BY finDataCompet, grrCodSubGrupo"
                wsSql = wsSql & " ORDER BY finDataCompet, grrCodSubGrupo ASC"
            Else 'Se a opção for Férias analítico
                'Verifica o tipo de armazenagem, se for por quantidade de horas ou dia
                'Adicionais para férias
                '23/06/2020 - retirado referencia ao tabela mov_historico
                If wLupAdc = 0 Then
                    wsSql = "SELECT finDataCompet, finCodigoRubrica,"
                    wsSql = wsSql & " sum(finValorReferencia) AS REF, "
                    If HSIS.BDClasse = 4 Then
                        wsSql = wsSql & " sum(Cast(finValorReferencia as double) / " & CR77Lib.oLib.CR_DesformatVlr(wVrD) & ") AS VLR "
                    Else
                        wsSql = wsSql & " sum(finValorReferencia / " & CR77Lib.oLib.CR_DesformatVlr(wVrD) & ") AS VLR "
                    End If
                    wsSql = wsSql & " FROM FICHAFINANC_DETALHE"
                    wsSql = wsSql & " WHERE finCodPessoa = " & lCodPessoa
                    wsSql = wsSql & " AND (finCodigoRubrica = " & xRubrFalta & " Or finCodigoRubrica = " & donada & ")"
                    wsSql = wsSql & " AND finDataCompet >= " & wAnoI
                    wsSql = wsSql & " GROUP BY finDataCompet, finCodigoRubrica"
                    wsSql = wsSql & " ORDER BY finDataCompet ASC, finCodigoRubrica ASC"
                Else
                    'Caso a opção seja por dia imprimir, a rubrica da Dedução não pode ser impressa.
                    'Adicionais para férias.
                    wsSql = "SELECT movDataCompetencia, movDtLancamento, movCodRubrica,"
                    If HSIS.BDClasse = 4 Then
                        wsSql = wsSql & " movReferencia, (Cast(movReferencia as double) / fihHorasDia) AS VRD"
                    Else
                        wsSql = wsSql & " movReferencia, (movReferencia / fihHorasDia) AS VRD"
                    End If
                    wsSql = wsSql & " FROM MOVIMENTO, FICHAFINANC_HEADER "
                    wsSql = wsSql & " WHERE movCodPessoa=fihCodPessoa"
                    wsSql = wsSql & " AND movDataCompetencia=fihDataCompet"
                    wsSql = wsSql & " AND movTipoFolhaSecund=fihTipoFolhasecund"
                    wsSql = wsSql & " AND movDtInicVigencial=fihDtInicVigencia"
                    wsSql = wsSql & " AND movDtLancamento >= " & CR77Lib.oLib.CR_FormatData(wDtiniComp, HSIS.BDClasse)
                    wsSql = wsSql & " AND movCodPessoa=" & lCodPessoa
                    wsSql = wsSql & " AND (movCodRubrica=" & xRubrFalta & " OR movCodRubrica=" & donada & ")"
                    wsSql = wsSql & " ORDER BY movDataCompetencia ,movDtLancamento ASC, movCodRubrica ASC"
                End If
            End If
        Else

            'Analítico
            ' 13. Salário
            ' Férias. Rubricas de horas e dias de faltas
            ' Líquido
            ' Ano de férias relativo à início de férias.  Chave Nova.
            If opTpAdic(0).Value Or opTpAdic(1).Value Or opTpAdic(2).Value Then
                wsSql = "SELECT finDataCompet, grrCodSubGrupo, finCodigoRubrica,"
                wsSql = wsSql & " (finValorReferencia * grrFatorMultipl / grrFatorDivisao) AS VLR,"
                wsSql = wsSql & " (finValorMonetario * grrFatorMultipl / grrFatorDivisao) AS VLM"
                wsSql = wsSql & " FROM FICHAFINANC_DETALHE, GRUPAMENTO_RUBRICA"
                wsSql = wsSql & " WHERE finCodPessoa = " & lCodPessoa
                wsSql = wsSql & " AND grrCodEmpresa = '" & Replace(CR77Lib.P_EmpRubrica, "'", "''") & "'"
                wsSql = wsSql & " AND grrCodGrupo = 11"
                wsSql = wsSql & " AND finCodigoRubrica = grrCodigoRubrica"
                If opTpAdic(2).Value Then
                    wsSql = wsSql & " AND finDataCompet >= " & wAnoI
                Else
                    wsSql = wsSql & " AND finDataCompet BETWEEN " & wAnoI & " AND " & wAnoF
                End If
                wsSql = wsSql & " ORDER BY finDataCompet, grrCodSubGrupo ASC"
            Else

                'Adicionais para férias
                'Verifica o tipo de armazenagem, se foi por quantidade de horas ou dia
                '23/06/2020 - retirado referencia ao tabela mov_historico
                If wLupAdc = 0 Then
                    wsSql = "SELECT finDataCompet, finCodigoRubrica,"
                    wsSql = wsSql & " finValorReferencia, (finValorReferencia  / " & CR77Lib.oLib.CR_DesformatVlr(wVrD) & ") AS VLR "
                    wsSql = wsSql & " FROM FICHAFINANC_DETALHE"
                    wsSql = wsSql & " WHERE finCodPessoa = " & lCodPessoa
                    wsSql = wsSql & " AND (finCodigoRubrica = " & xRubrFalta & " OR finCodigoRubrica = " & donada & ")"
                    wsSql = wsSql & " AND finDataCompet >= " & wAnoI
                    wsSql = wsSql & " ORDER BY finDataCompet ASC, finCodigoRubrica ASC"
                Else
                    wsSql = "SELECT movDataCompetencia, movDtLancamento, movCodRubrica,"
                    wsSql = wsSql & " movReferencia, (movReferencia / fihHorasDia) AS VRD"
                    wsSql = wsSql & " FROM MOVIMENTO, FICHAFINANC_HEADER "
                    wsSql = wsSql & " WHERE movCodPessoa=fihCodPessoa"
                    wsSql = wsSql & " AND movDataCompetencia=fihDataCompet"
                    wsSql = wsSql & " AND movTipoFolhaSecund=fihTipoFolhasecund"
                    wsSql = wsSql & " AND movDtInicVigencial=fihDtInicVigencia"
                    wsSql = wsSql & " AND movDtLancamento >= " & CR77Lib.oLib.CR_FormatData(wDtiniComp, HSIS.BDClasse)
                    wsSql = wsSql & " AND movCodPessoa=" & lCodPessoa
                    wsSql = wsSql & " AND (movCodRubrica=" & xRubrFalta & " OR movCodRubrica=" & donada & ")"
                    wsSql = wsSql & " ORDER BY movDataCompetencia, movDtLancamento ASC, movCodRubrica ASC"
                End If
            End If
        End If
        dset = HSIS.BDConexao.Execute(wsSql)


        Dim sData As String = ""
        wLupSec = 0
        wOcorAnt = 0

        Do While Not dset.EOF
            'Se a opção for relatório sintético.
            If opSint(0).Value Then
                If opTpAdic(0).Value Or opTpAdic(1).Value Or opTpAdic(2).Value Then
                    wVlrAcm = CR77Lib.oLib.CR_fFormataValor(0 & dset.Fields("Vlr").Value)
                    wVlrAc2 = CR77Lib.oLib.CR_fFormataValor(0 & dset.Fields("VLM").Value)
                ElseIf wLupAdc = 0 Then
                    wVlrAcm = CR77Lib.oLib.CR_fFormataValor(0 & dset.Fields("Ref").Value)
                    wVlrAc2 = CR77Lib.oLib.CR_fFormataValor(0 & dset.Fields("Vlr").Value)
                Else
                    wVlrAcm = CR77Lib.oLib.CR_fFormataValor(0 & dset.Fields("movReferencia").Value)
                    wVlrAc2 = CR77Lib.oLib.CR_fFormataValor(0 & dset.Fields("VRD").Value)
                End If
            Else
                If opTpAdic(0).Value Or opTpAdic(1).Value Or opTpAdic(2).Value Then
                    wVlrAcm = CR77Lib.oLib.CR_fFormataValor(0 & dset.Fields("Vlr").Value)
                    wVlrAc2 = CR77Lib.oLib.CR_fFormataValor(0 & dset.Fields("VLM").Value)
                Else
                    If wLupAdc = 0 Then
                        wVlrAcm = CR77Lib.oLib.CR_fFormataValor(0 & dset.Fields("finValorReferencia").Value)
                        wVlrAc2 = CR77Lib.oLib.CR_fFormataValor(0 & dset.Fields("Vlr").Value)
                    Else
                        wVlrAcm = CR77Lib.oLib.CR_fFormataValor(0 & dset.Fields("movReferencia").Value)
                        wVlrAc2 = CR77Lib.oLib.CR_fFormataValor(0 & dset.Fields("VRD").Value)
                    End If
                End If
            End If
            'Acopla as variveis ao registro
            With oRelAdc
                .CodEmpresa = HSIS.CodEmpresa
                .CodPessoa = lCodPessoa
                .TipoRel = If(opSint(0).Value, 1, 2)
                If opTpAdic(0).Value Then
                    .TipoAdic = 1
                ElseIf opTpAdic(1).Value Then
                    .TipoAdic = 2
                ElseIf opTpAdic(2).Value Then
                    .TipoAdic = 3
                Else
                    .TipoAdic = 4
                End If
                If opTpAdic(0).Value Or opTpAdic(1).Value Then
                    .SecaoRel = 1
                    If opTpAdic(0).Value Then
                        .TextoSecao = "Ano de Referência: " & CRLib80.CRBiblioteca.GetTextBoxValue(txeAnoRef)
                    Else
                        'Monta o texto a ser imprimido na seção para Cp.Prev., obtendo primeiramente a
                        'Data de admissão de fucionário.
                        wDtAdm = fGetDtAdmissao(lCodPessoa)

                        'Valida o retorno da função
                        If wDtAdm <> -1 Then
                            wAnoComp = Format6(Year(wDtAdm), "0000", 0, 0) & Format6(Month(wDtAdm), "00", 0, 0)
                            wAnoCompAux = wAnoComp

                            'valida o periodo a ser impresso
                            If wAnoCompAux <= wAnoF Then
                                If wAnoCompAux > wAnoI Then
                                    wAnoComp = wAnoCompAux
                                    .TextoSecao = "Período: " & Strings.Left(wAnoComp, 4) & "/" & Strings.Right(wAnoComp, 2) & "  a  " & txeCompet.Text
                                Else
                                    wAnoComp = wAnoI
                                    .TextoSecao = "Período: " & Strings.Left(wAnoComp, 4) & "/" & Strings.Right(wAnoComp, 2) & "  a  " & txeCompet.Text
                                End If
                            Else
                                wAnoComp = wAnoI
                                .TextoSecao = "Período: " & Strings.Left(wAnoComp, 4) & "/" & Strings.Right(wAnoComp, 2) & "  a  " & txeCompet.Text
                            End If
                        Else
                            .TextoSecao = "Período: "
                        End If
                    End If
                Else
                    'Se a opção for faltas para férias analítico.
                    'Verifica se o mês inicial do período relativo da primeira sub-seção é menor ou igual ao mês da competência da 
                    'dedução de Falta extraída.
                    'Se o período aquisitivo for maio e a menor competencia de deução for 05/10 o ano é o menor ano, ou seja,
                    'Período aquisitivo de 01/05/09 relativo a 05/10, o ano será 09.
                    'Mas se a menor competencia de deução dor 12/09 o ano será maior, pois o período relativo iniciou em 01/05/08 e deménciou em 31/04/09.
                    If wLupAdc = 0 Then
                        wAnoComp = dset.Fields("finDataCompet").Value
                        If Month(wDtIniPA) <= Val(Strings.Right(wAnoComp, 2)) Then
                            wAno13s = Val(Strings.Left(wAnoComp, 4))
                        Else
                            wAno13s = Val(Strings.Left(wAnoComp, 4)) - 1
                        End If
                        'Monta a variável com o período
                        wSrch = Format6(DateAndTime.Day(wDtIniPA), "00", 0, 0) & "/" & Format6(Month(wDtIniPA), "00", 0, 0) & "/" & Format6(wAno13s, "0000", 0, 0)
                        'Verifica se a variável foi igual se não incremetna at´me definir a matriz
                        If sData <> wSrch Then
                            wLupSec = wLupSec + 1
                            sData = wSrch
                        End If
                        'Armazena o contador
                        .SecaoRel = wLupSec
                        'Obtem a data final
                        'Obtem o ano da data inicial mais 1
                        wDtFimComp = DateAdd6("yyyy", 1, sData)
                        'Menos 1 do mês final
                        wDtFimComp = DateAdd6("d", -1, wDtFimComp)
                        .TextoSecao = "Período Aquisitivo: " & sData & "  a  " & wDtFimComp
                    Else
                        'No caso de Analítico com dias, não é imprimido dedução de faltas
                        wSrch = Format6(DateAndTime.Day(wDtIniPA), "00", 0, 0) & "/" & Format6(Month(wDtIniPA), "00", 0, 0) & "/" & Format6(Year(dset.Fields("movDtLancamento").Value), "0000", 0, 0)

                        If sData <> wSrch Then
                            wLupSec = wLupSec + 1
                            sData = wSrch
                        End If

                        .SecaoRel = wLupSec
                        'Define o período aquisitivo
                        wDtFimComp = DateAdd6("yyyy", 1, sData)
                        wDtFimComp = DateAdd6("d", -1, wDtFimComp)
                        .TextoSecao = "Período Aquisitivo: " & sData & "  a  " & wDtFimComp
                    End If
                End If
                If opTpAdic(3).Value And wLupAdc = 1 Then
                    .Compet = dset.Fields("movDataCompetencia").Value
                Else
                    .Compet = dset.Fields("finDataCompet").Value
                End If
                'Nomes dos acumulados
                .NomeAcm1 = ""
                .Acm1 = 0
                .TpAcm1 = 0
                .NomeAcm2 = ""
                .Acm2 = 0
                .TpAcm2 = 0
                .NomeAcm3 = ""
                .Acm3 = 0
                .TpAcm3 = 0
                .NomeAcm4 = ""
                .Acm4 = 0
                .TpAcm4 = 0
                .NomeAcm5 = ""
                .Acm5 = 0
                .TpAcm5 = 0
                'verifica se foi selecionado ferias dias de faltas e em dias
                If opTpAdic(3).Value Then
                    If wLupAdc = 0 Then
                        wCodRubr = dset.Fields("finCodigoRubrica").Value

                    Else
                        wCodRubr = dset.Fields("movCodRubrica").Value
                    End If
                    'verifica se as horas são de faltas
                    If wCodRubr = xRubrFalta Then
                        .CodAcm = 1
                        .NomeAcm1 = wCodRubr & "(Hr.)"
                        .Acm1 = wVlrAcm
                        .TpAcm1 = 1
                        .NomeAcm2 = wCodRubr & "(Dias)"
                        .Acm2 = wVlrAc2
                        .TpAcm2 = 1
                    End If
                    'verifica se as horas são de deduções de faltas
                    If wCodRubr = donada Then
                        .CodAcm = 2
                        .NomeAcm3 = wCodRubr & "(Hr.)"
                        .Acm3 = wVlrAcm
                        .TpAcm3 = 1
                        .NomeAcm4 = wCodRubr & "(Dias)"
                        .Acm4 = wVlrAc2
                        .TpAcm4 = 1
                    End If
                Else
                    'Para todos os outros casos, seta todas as ocorrências dos demais subgrupos.

                    'Acumulado
                    '////////////////////////////////////////////////////////////////////////
                    .CodAcm = dset.Fields("grrcodsubgrupo").Value
                    If dset.Fields("grrcodsubgrupo").Value = 1 Then
                        .NomeAcm1 = AdcG1
                        .Acm1 = If(sGrupo1 = "R", wVlrAcm, wVlrAc2)
                        .TpAcm1 = If(sGrupo1 = "R", 1, 2)
                    ElseIf dset.Fields("grrcodsubgrupo").Value = 2 Then
                        .NomeAcm2 = AdcG2
                        .Acm2 = If(sGrupo2 = "R", wVlrAcm, wVlrAc2)
                        .TpAcm2 = If(sGrupo2 = "R", 1, 2)
                    ElseIf dset.Fields("grrcodsubgrupo").Value = 3 Then
                        .NomeAcm3 = AdcG3
                        .Acm3 = If(sGrupo3 = "R", wVlrAcm, wVlrAc2)
                        .TpAcm3 = If(sGrupo3 = "R", 1, 2)
                    ElseIf dset.Fields("grrcodsubgrupo").Value = 4 Then
                        .NomeAcm4 = AdcG4
                        .Acm4 = If(sGrupo4 = "R", wVlrAcm, wVlrAc2)
                        .TpAcm4 = If(sGrupo4 = "R", 1, 2)
                    Else
                        .NomeAcm5 = AdcG5
                        .Acm5 = If(sGrupo5 = "R", wVlrAcm, wVlrAc2)
                        .TpAcm5 = If(sGrupo5 = "R", 1, 2)
                    End If
                End If


                'Caso seja tipo de relatório analítico pula as contas dos acumulados e passa as rubricas direto.
                If opSint(1).Value Then
                    'Se a opção for Faltas en Férias analítico.
                    If opTpAdic(3).Value And wLupAdc = 1 Then
                        .DataOcr = dset.Fields("movDtLancamento").Value
                    End If
                    'Alimenta o registro com a rubrica
                    If opTpAdic(3).Value Then
                        .Rubr = wCodRubr
                    Else
                        .Rubr = dset.Fields("finCodigoRubrica").Value

                    End If
                Else
                    .Rubr = 0
                End If
                wOcorAnt = wOcorAnt + 1
                .NroRegr = wOcorAnt
                .Salva()
            End With

            dset.MoveNext()
            DoEvents6()
        Loop

        Report1.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)

        wsSql = "{MATRICULA_EXTERNA.mteCodEmpresa} = '" & HSIS.CodEmpresa & "' and {REL_ADICIONAIS.radCodEmpresa} = '" & HSIS.CodEmpresa & "'"
        wsSql = wsSql & " and {REL_ADICIONAIS.radCodPessoa} = " & lCodPessoa
        Report1.SelectionFormula = wsSql

        Report1.SetFormula("NomEmpr= '" & HSIS.NomeEmpresa & "'", 0)

        'Opção Sintético e Tipo de Adicional Férias dias faltas seta os títulos de faltas das rubricas
        If opSint(0).Value And opTpAdic(3).Value Then
            Report1.SetFormula("NmAdc1= 'Faltas'", 1)
            Report1.SetFormula("NmAdc2= 'Faltas'", 2)
            Report1.SetFormula("NmAdc3= 'Ded. Faltas'", 3)
            Report1.SetFormula("NmAdc4= 'Ded. Faltas'", 4)
            Report1.SetFormula("NmAdc5= ''", 5)
            Report1.SetFormula("TpAdc1= 'Hr.'", 6)
            Report1.SetFormula("TpAdc2= 'Dias'", 7)
            Report1.SetFormula("TpAdc3= 'Hr.'", 8)
            Report1.SetFormula("TpAdc4= 'Dias'", 9)
            Report1.SetFormula("TpAdc5= ''", 10)
        Else
            'Envia todos os outros adicionais para inpressao
            Report1.SetFormula("NmAdc1= '" & AdcG1 & "'", 1)
            Report1.SetFormula("NmAdc2= '" & AdcG2 & "'", 2)
            Report1.SetFormula("NmAdc3= '" & AdcG3 & "'", 3)
            Report1.SetFormula("NmAdc4= '" & AdcG4 & "'", 4)
            Report1.SetFormula("NmAdc5= '" & AdcG5 & "'", 5)
            Report1.SetFormula("TpAdc1= '(" & sGrupo1 & ")'", 6)
            Report1.SetFormula("TpAdc2= '(" & sGrupo2 & ")'", 7)
            Report1.SetFormula("TpAdc3= '(" & sGrupo3 & ")'", 8)
            Report1.SetFormula("TpAdc4= '(" & sGrupo4 & ")'", 9)
            Report1.SetFormula("TpAdc5= '(" & sGrupo5 & ")'", 10)
        End If
        'Verifica se é tipo sintético e seta o relatório principal
        'Caso seja analítico e seta o sub relatório
        If opSint(0).Value Then
            'relatório sintético
            Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rradcs", False, 0)
        Else
            'relatório analítico
            Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rradca", False, 0)
        End If

        'Chama a rotina que pega as informações
        If Report1.Action(1) = False Then
			Dim tmpVar As Short = CR77Lib.oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, vbCritical, "Impressão", 0)
        End If

        'prepara o registro para exclusão da pessoa em rel.adicionais
        With oRelAdc
            .CodEmpresa = HSIS.CodEmpresa
            .CodPessoa = lCodPessoa
        End With

Sair_Sub:
        CR77Lib.CR_ReleaseObject(dset)
        MousePointer = vbDefault
        Exit Sub
Trata_Erro:
        Dim tmpVar2 As Short = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical, "Geração Rel. Adicionais", 0)
        Resume Sair_Sub
        Resume
    End Sub

    'Esta procedure não é automáticamente criada pelo Formulário de MATRICULA
    Private Sub CRMATR1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short) Handles CRMATR1.Erro
		Dim tmpVar As Short = CR77Lib.oErr.CR_ExibeErros(CodErro, Descricao, vbCritical, "Seleção de Matrícula", Tipo)
    End Sub

    'Esta procedure não é automáticamente criada pelo Formulário de MATRICULA
    Private Sub CRMATR1_Resposta(ByVal Status As Boolean) Handles CRMATR1.Resposta
        Dim udtCRSelMat As CRSelMat80.CRMATR

        DoEvents6()

        If Status = True Then
            udtCRSelMat = Me.CRMATR1
            lCodPessoa = udtCRSelMat.CR_oCodPessoa
            lsCodAgrupMatr = udtCRSelMat.CR_oCodAgrupMatr
            udtCRSelMat = Nothing

            CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBIMPRIME, CRToolBar80.crEnumTBBotaoStatus.crTB_HABILITADO)
        Else
            lCodPessoa = -1
            txeAnoRef.Text = ""
            txeCompet.Text = ""
            CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBIMPRIME, CRToolBar80.crEnumTBBotaoStatus.crTB_DESABILITADO)
        End If
    End Sub

    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado

        On Error Resume Next


        Select Case Button.Key

            Case "SAI"
                Unload6(Me)

            Case "IMPRIME"
                sImprime()

        End Select

    End Sub

    Private Sub Form_Load() Handles MyBase.Load

        CR77Lib.setaHelpContextID(Me)

        CR77Lib.I_ProcGeracaoAtivo = CR77Lib.I_ProcGeracaoAtivo + 1

        'Toolbar
        Me.CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        Me.CRTBAR1.CR_SetBarra("0000002")

        'Define objeto Report
        Report1 = New CRRelMgr80.CRGerenciadorRelatorios

        'Seta o tamanho da janela de PREVIEW
        CR77LibRelats.CR_s77SetRPreviewDim(Report1, "Relação de Adicionais")

        '-----------------------------------------------------------------------------------------------
        Me.Left = 2600
        Me.Top = 500
        CR77LibLogin.SetaConexao(oParFer.BD)

        CR77LibLogin.SetaConexao(oRelAdc.BD)
        oRelAdc.TipoBanco = HSIS.BDClasse

        oQH = New o76CargaHoraria

        lfLoading = True

        'Faz o setup do CR77MATR
        '-----------------------------------------------------------------------------------------------
        With CRLibMatric.MATRIC
            .Cadastro = CRSelMat80.crEnumTipoCadastro.crCAD_ATIVO
            .Pessoa = CRSelMat80.crEnumTipoPessoa.crPESSOA_FUNCIO
            .Situacao = CRSelMat80.crEnumUltimaSituacao.crTODAS
            .PermiteSelecao = True
            .TituloQuadro = ""

            'Abre o CR77MATR
            If CRLibMatric.CR_fStartMATRIC(Me.CRMATR1) = False Then
                Unload6(Me)
                Exit Sub
            End If
            lfLoading = False
        End With
    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        Me.MousePointer = vbHourglass

        On Error Resume Next

        dset = Nothing
        oQH = Nothing
        Report1 = Nothing

        Me.MousePointer = vbDefault

        CR77Lib.I_ProcGeracaoAtivo = CR77Lib.I_ProcGeracaoAtivo - 1
    End Sub

    Private Sub opTpAdic_Click(ByRef Index As Short)
        chkPerAnt.Enabled = False
        chkPerAnt.Value = vbUnchecked
        If Index = 0 Then
            frCplAvPrv.Visible = False
            frCpl13s.Visible = True
            txeAnoRef.SetFocus()
        ElseIf Index = 1 Then
            frCplAvPrv.Visible = True
            frCpl13s.Visible = False
            txeCompet.SetFocus()
        ElseIf Index = 3 Then
            chkPerAnt.Enabled = True
        Else
            frCplAvPrv.Visible = False
            frCpl13s.Visible = False
        End If
    End Sub

    Private Sub txeAnoRef_GotFocus() Handles txeAnoRef.GotFocus
        txeAnoRef.SelStart = 0
        txeAnoRef.SelLength = Len6(txeAnoRef.Text)
    End Sub

    Private Sub txeCompet_GotFocus() Handles txeCompet.GotFocus
        txeCompet.SelStart = 0
        txeCompet.SelLength = 7
    End Sub

    Private Sub txeCompet_LostFocus() Handles txeCompet.LostFocus
        If CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet) <> "" Then
            llCompetencia = CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet)
            lsDtCompet = CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet)
        Else
            llCompetencia = 0
            lsDtCompet = ""
        End If
    End Sub

End Class
