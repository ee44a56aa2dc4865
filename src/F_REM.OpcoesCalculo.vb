' Loads the remuneration module's calculation options into the shared F_Opcoes structure and
' provides database lookups used around payroll calculation. F_sCarregaOpcoes first gives most
' F_Opcoes fields a default, then overwrites them from two option sources:
' oOpcMgr.CR_GetValorOpcao by option number, and CR77Lib.oFAD.CR_fGetOpcaoModulo for the
' REMUNERACAO module, which hands its text back through a ByRef argument. The vacation lookups do
' not return their data; they fill the module-level HPA and HPF structures, so callers read those
' after a True result. F_s76DisparaCalculo checks pending programmed changes and admissions before
' opening the calculation dialog. F_sBuscaTpPessFol and F_fDiasVlTransp build SQL from
' module-level company codes plus their own arguments.
Option Strict Off
Option Explicit On

Imports ADODB
Imports CR77Ferias
Imports CR77LibLogin
Imports CR77Tabelas
Imports VBLibrary
Imports VBLibrary.VB6Methods


Partial Module F_REM

    ''' <summary>
    ''' Fills F_Opcoes in a fixed order: defaults first, then values read from the option stores.
    ''' Because of On Error Resume Next, a failing read does not stop the load; execution moves to
    ''' the next statement, so the remaining options are still loaded.
    ''' </summary>
    Sub F_sCarregaOpcoes()
        On Error Resume Next

        Dim sResp As String = ""

        ' A field keeps its default here only when the assignment from its stored option does not
        ' run. Most of these values are then replaced by the reads below, and each read supplies
        ' its own fallback for empty text.
        With F_Opcoes
            .DesprezaMovOriginal = False
            .LancFutSemParCalc = False
            .DeducPAFeriasPerdido = False
            .ProcGfipFolhaEncerrada = False
            .CodRubricaImportacao = 0
            .PermiteRescApropCalc = False
            .PermiteExclProgSemCancel = False
            .RetencaoGpsCompet = False
            .MetodoRateio = 1
            .AvisaLancDuplo = False
            .VincEspFolhaUsr = False
            .DiasMensFerias = 0
            .TpPessoaMensFerias = ""
            .TpSituacaoMensFerias = ""
            .TrctUtilizaRubPreDeter = False
            .TrctNroGrupoRubPreDeter = 0
            .TipoRemFinsRescisorios = TP_LANTALIA.ENCARGOS
            .CausasRescAvisoProporcional = ""
            .TresDiasAvisoPrevioSegundoAno = 0
            .HomologNetNroGrupoRubricas = 0
            .TrctNroGrupoRubPreDeterP2685 = 0
            .CodTipoContratoAnterior = ""
            .CodTipoContratoNovo = ""
            .ApurSalReqDesemprego = 1
            .CancelamentoCalcSupervisor = False
            .ESNroGrupoMultiplosVinculos = 0
            .ESNroGrupoPensaoAlimenticia = 0
            .CadRubFixasEstrut = True
        End With

        With oOpcMgr
            sResp = .CR_GetValorOpcao(0)
            ' Flags of this shape are True for any text other than exactly "0". An empty or
            ' unexpected value, such as "2", therefore turns the option on.
            If sResp = "0" Then
                F_Opcoes.DesprezaMovOriginal = False
            Else
                F_Opcoes.DesprezaMovOriginal = True
            End If
            sResp = .CR_GetValorOpcao(1)
            If sResp = "0" Then
                F_Opcoes.LancFutSemParCalc = False
            Else
                F_Opcoes.LancFutSemParCalc = True
            End If
            sResp = .CR_GetValorOpcao(2)
            If sResp = "0" Then
                F_Opcoes.DeducPAFeriasPerdido = False
            Else
                F_Opcoes.DeducPAFeriasPerdido = True
            End If

            '-----------------------------------------------------------------
            ' Gerar informações de folha encerrada para GFIP
            sResp = .CR_GetValorOpcao(3)
            If sResp = "0" Then
                F_Opcoes.ProcGfipFolhaEncerrada = False
            Else
                F_Opcoes.ProcGfipFolhaEncerrada = True
            End If

            '-----------------------------------------------------------------
            ' Cód Rubrica para Importação
            ' Não Usado
            '-----------------------------------------------------------------
            sResp = .CR_GetValorOpcao(4)
            ' Unlike the "0" checks above, this check and the other "1" checks switch on only for
            ' exactly "1". Empty or any other text gives the off value.
            If sResp = "1" Then
                F_Opcoes.CodRubricaImportacao = 1
            Else
                F_Opcoes.CodRubricaImportacao = 0
            End If

            '-----------------------------------------------------------------
            ' Permite rescisão apropriada
            sResp = .CR_GetValorOpcao(5)
            If sResp = "1" Then
                F_Opcoes.PermiteRescApropCalc = True
            Else
                F_Opcoes.PermiteRescApropCalc = False
            End If

            '-----------------------------------------------------------------
            ' Permite exclusão de alterações programadas sem cancelamento
            sResp = .CR_GetValorOpcao(6)
            If sResp = "1" Then
                F_Opcoes.PermiteExclProgSemCancel = True
            Else
                F_Opcoes.PermiteExclProgSemCancel = False
            End If

            '-----------------------------------------------------------------
            ' Retenção de GRPS na competência ou no cenário
            sResp = .CR_GetValorOpcao(7)
            If sResp = "0" Then
                F_Opcoes.RetencaoGpsCompet = False
            Else
                F_Opcoes.RetencaoGpsCompet = True
            End If

            '-----------------------------------------------------------------
            ' Método de rateio de VT, VR e VA
            sResp = .CR_GetValorOpcao(8)
            ' Only "1" selects method 1; every other value, empty included, selects method 2.
            If sResp = "1" Then
                F_Opcoes.MetodoRateio = 1
            Else
                F_Opcoes.MetodoRateio = 2
            End If

            '-----------------------------------------------------------------
            ' Aviso de pessoas com lançamentos duplicados
            sResp = .CR_GetValorOpcao(9)
            If sResp = "0" Then
                F_Opcoes.AvisaLancDuplo = False
            Else
                F_Opcoes.AvisaLancDuplo = True
            End If
            '----------------------------------------------------------
            ' Vincular Espelho Ponto a Tipo de Folha do Usuário, ou Não
            sResp = .CR_GetValorOpcao(10)
            If sResp = "0" Then
                F_Opcoes.VincEspFolhaUsr = False
            Else
                F_Opcoes.VincEspFolhaUsr = True
            End If

            '----------------------------------------------------------
            ' Dias Base para pagamento do mês de férias
            ' Caso seja zero,os dias serão calculados proporcional
            sResp = .CR_GetValorOpcao(11)
            ' Val reads the leading number and ignores the rest, so "30" and "30 dias" both give
            ' 30. Empty or non-numeric text gives 0.
            F_Opcoes.DiasMensFerias = Val(sResp)

            '----------------------------------------------------------
            ' Tipo de Pessoa como uma string separada por vírgulas
            sResp = .CR_GetValorOpcao(12)
            ' The comma-separated list is stored as one trimmed string; it is not split or
            ' validated here.
            F_Opcoes.TpPessoaMensFerias = Trim(sResp)

            '----------------------------------------------------------
            ' Tipo de Situação como uma string separada por vírgulas
            sResp = .CR_GetValorOpcao(14)
            ' Also kept as one trimmed string, the same way as the person-type list.
            F_Opcoes.TpSituacaoMensFerias = Trim(sResp)

            '----------------------------------------------------------
            ' Utiliza Rubricas Pré-Deterinadas no Processamento de Férias
            sResp = .CR_GetValorOpcao(15)
            If sResp = "1" Then
                F_Opcoes.TrctUtilizaRubPreDeter = True
            Else
                F_Opcoes.TrctUtilizaRubPreDeter = False
            End If

            '----------------------------------------------------------
            ' Número do Grupo de Rubricas para Cadastro de Rubricas Pré-Determinadas
            '   no Processamento de Férias
            sResp = .CR_GetValorOpcao(16)
            ' The group number goes through Val, so text that is not a number becomes group 0.
            F_Opcoes.TrctNroGrupoRubPreDeter = Val(sResp)
            '----------------------------------------------------------
            ' OPÇÕES PARA O MÓDULO DE RESCISÕES
        End With

        ' From here on, options come from CR_fGetOpcaoModulo, which writes its answer into the
        ' ByRef sResp. Clearing sResp before each call stops a previous option's text from being
        ' read when nothing is written, so an empty result means the option is not set.
        sResp = ""
        CR77Lib.oFAD.CR_fGetOpcaoModulo(TP_MODULO.REMUNERACAO, 20, sResp)
        If sResp = "" Then
            F_Opcoes.TipoRemFinsRescisorios = TP_LANTALIA.TODOS
        Else
            F_Opcoes.TipoRemFinsRescisorios = Val(sResp)
        End If

        ' DEPENDENDO DO CASO DE CONVERSÃO, ESTA OPÇÃO NÃO PODERÁ SER
        ' PASSADA ABAIXO POR ESTRUTURA

        ' Causas de rescisão que possibilitam o pagamento de Aviso Prévio Proporcional
        ' Formato: 36_38
        sResp = ""
        CR77Lib.oFAD.CR_fGetOpcaoModulo(TP_MODULO.REMUNERACAO, 23, sResp)
        If sResp = "" Then
            F_Opcoes.CausasRescAvisoProporcional = ""
        Else
            ' Stored trimmed, with the causes still joined in one string as configured.
            F_Opcoes.CausasRescAvisoProporcional = Trim(sResp)
        End If

        ' 3 Dias Aviso Prévio por Ano
        sResp = ""
        CR77Lib.oFAD.CR_fGetOpcaoModulo(TP_MODULO.REMUNERACAO, 25, sResp)
        If sResp = "" Then
            ' Numeric options in this block use 0 when empty. Text that Val cannot read also ends
            ' as 0.
            F_Opcoes.TresDiasAvisoPrevioSegundoAno = 0
        Else
            F_Opcoes.TresDiasAvisoPrevioSegundoAno = Val(sResp)
        End If

        ' Número do Grupo de Rubricas para Homologolações pelo Net
        sResp = ""
        CR77Lib.oFAD.CR_fGetOpcaoModulo(TP_MODULO.REMUNERACAO, 26, sResp)
        If sResp = "" Then
            F_Opcoes.HomologNetNroGrupoRubricas = 0
        Else
            F_Opcoes.HomologNetNroGrupoRubricas = Val(sResp)
        End If

        ' Número de Grupo Pré-define
        sResp = ""
        CR77Lib.oFAD.CR_fGetOpcaoModulo(TP_MODULO.REMUNERACAO, 27, sResp)
        If sResp = "" Then
            F_Opcoes.TrctNroGrupoRubPreDeterP2685 = 0
        Else
            F_Opcoes.TrctNroGrupoRubPreDeterP2685 = Val(sResp)
        End If

        ' Tipos de contrato de trabalho para as mudanças
        sResp = ""
        CR77Lib.oFAD.CR_fGetOpcaoModulo(TP_MODULO.REMUNERACAO, 28, sResp)
        ' The previous contract type is stored trimmed with no check, while the new type from
        ' option 29 is validated below.
        F_Opcoes.CodTipoContratoAnterior = Trim(sResp)
        sResp = ""
        CR77Lib.oFAD.CR_fGetOpcaoModulo(TP_MODULO.REMUNERACAO, 29, sResp)
        If Trim(sResp) <> "" Then
            ' A code is accepted when CR_fGetDescrCarac finds a non-empty description for it under
            ' TIPCONTR. An invalid code warns the user and leaves CodTipoContratoNovo empty, and
            ' loading continues.
            If CR77Lib.oModObj.CR_fGetDescrCarac("TIPCONTR", Trim(sResp)) <> "" Then
                F_Opcoes.CodTipoContratoNovo = Trim(sResp)
            Else
                MsgBox6("O tipo de contrato especificado no parâmetro 29 do Cadastro de Opções do módulo é inválido!", MsgBoxStyle.Critical, "Aviso")
                F_Opcoes.CodTipoContratoNovo = ""
            End If
        Else
            F_Opcoes.CodTipoContratoNovo = ""
        End If

        ' Parâmetro 30 utilizado no Cadastro de Contrato de Trabahlo.
        ' ApurSalReqDesemprego = 2 então na admissão de um empregado com tipo de contrato de 
        ' trabalho de AMF, Trial e Experiência, deverá ser perguntada a situação de aprisionado
        '  para apuração do cálculo para desemprego na rescisão.

        ' 1 - Apura (Default)
        ' 2 - Deixa em Branco
        sResp = ""
        CR77Lib.oFAD.CR_fGetOpcaoModulo(TP_MODULO.REMUNERACAO, 30, sResp)
        If sResp = "" Then
            ' With no stored value, one specific HSIS.CustomID defaults to 2 and all others
            ' default to 1. A stored value is taken through Val as it is.
            If HSIS.CustomID = "CST0088" Then
                F_Opcoes.ApurSalReqDesemprego = 2
            Else
                F_Opcoes.ApurSalReqDesemprego = 1
            End If
        Else
            F_Opcoes.ApurSalReqDesemprego = Val(sResp)
        End If

        ' - Param 32 = 0-Não permite Cancelamento, 1-Permite Cancelamento
        sResp = ""
        CR77Lib.oFAD.CR_fGetOpcaoModulo(TP_MODULO.REMUNERACAO, 32, sResp)
        ' Trim is applied before the empty test here, so text made only of spaces counts as unset
        ' and leaves cancellation off. Any text other than "0" turns it on.
        If Trim(sResp) = "0" Or Trim(sResp) = "" Then
            F_Opcoes.CancelamentoCalcSupervisor = False
        Else
            F_Opcoes.CancelamentoCalcSupervisor = True
        End If

        ' Número de Grupo do Empréstimo Sobre Salário : Múltiplos vínculos
        sResp = ""
        CR77Lib.oFAD.CR_fGetOpcaoModulo(TP_MODULO.REMUNERACAO, 33, sResp)
        ' Text made only of spaces fails this empty test, but Val still turns it into 0.
        If sResp = "" Then
            F_Opcoes.ESNroGrupoMultiplosVinculos = 0
        Else
            F_Opcoes.ESNroGrupoMultiplosVinculos = Val(sResp)
        End If

        ' Número de Grupo do Empréstimo Sobre Salário : Pensão Alimenticia
        sResp = ""
        CR77Lib.oFAD.CR_fGetOpcaoModulo(TP_MODULO.REMUNERACAO, 34, sResp)
        If sResp = "" Then
            F_Opcoes.ESNroGrupoPensaoAlimenticia = 0
        Else
            F_Opcoes.ESNroGrupoPensaoAlimenticia = Val(sResp)
        End If

        ' Estrutura de Cadastro de Rubricas Fixas(1 - Por Participante / 2 - Por Rubrica)
        sResp = ""
        CR77Lib.oFAD.CR_fGetOpcaoModulo(TP_MODULO.REMUNERACAO, 37, sResp)
        ' Blank or "1" keeps the default True; any other value, such as "2", sets False.
        If Trim(sResp) = "1" Or Trim(sResp) = "" Then
            F_Opcoes.CadRubFixasEstrut = True
        Else
            F_Opcoes.CadRubFixasEstrut = False
        End If
        'Admissão de empregado na volta de Licença Médica
        sResp = ""
        CR77Lib.oFAD.CR_fGetOpcaoModulo(TP_MODULO.REMUNERACAO, 39, sResp)
        ' Only "1" enables this option. The field has no entry in the defaults block, so its value
        ' on every load comes from here.
        If Trim(sResp) = "1" Then
            F_Opcoes.DataRetornoPosTerminoFerias = True
        Else
            F_Opcoes.DataRetornoPosTerminoFerias = False
        End If


    End Sub

    ''' <summary>
    ''' Fills the combo with the person types linked to pFolha for company P_EmpTpFolha, as
    ''' "code-denomination" items ordered by code. It then selects the item matching
    ''' HSIS.TipoPessoaPadrao.
    ''' </summary>
    Sub F_sBuscaTpPessFol(ByRef pCbTpPess As VB6ComboBox, ByRef pFolha As String)

        Dim sSql As String = ""

        Dim rs As Recordset
        Dim i As Short, iIt As Short

        ' Direcionamento de erro
        On Error GoTo L_ERROR

        ' The combo is cleared first so that a call for another payroll type does not add to the
        ' old list.
        pCbTpPess.Clear()

        sSql = "SELECT * FROM TIPOFOLHA_TIPOPESSOA, TIPO_PESSOA WHERE "
        ' Single quotes are doubled so that a quote in the company or payroll code stays inside
        ' the SQL literal.
        sSql = sSql & " ttpCodEmpresa='" & Replace(P_EmpTpFolha, "'", "''") & "'"
        sSql = sSql & " AND ttpTipoFolha='" & Replace(pFolha, "'", "''") & "'"
        sSql = sSql & " AND ttpTipoPessoa=tppCodTipoPessoa"
        sSql = sSql & " ORDER BY ttpTipoPessoa ASC"

        rs = HSIS.BDConexao.Execute(sSql, , 0)

        i = 0
        iIt = 0
        While Not rs.EOF
            ' iIt records the list position of the default type. If no row matches, it stays 0 and
            ' the first item is selected. Example: rows A, B and C with default B give ListIndex
            ' 1.
            If Trim(rs.Fields("tppCodTipoPessoa").Value) = HSIS.TipoPessoaPadrao Then iIt = i
            pCbTpPess.AddItem(rs.Fields("tppCodTipoPessoa").Value & "-" & rs.Fields("tppDenominacao").Value)
            i = i + 1
            rs.MoveNext()
        End While

        ' ListIndex is set only when at least one item was added, because an empty combo has no
        ' index 0.
        If i > 0 Then
            pCbTpPess.ListIndex = iIt
        End If

L_FINALLY:
        ' rs can be Nothing when Execute failed, which is why it is checked before Close.
        If Not rs Is Nothing Then rs.Close()
        rs = Nothing

        Exit Sub

L_ERROR:
        ' The error is reported through oErr, and control then resumes at L_FINALLY so the
        ' recordset is still closed.
        oErr.CR_TrataErros(Err.Number, ErrorToString(), TP_MATRIZ_ERRO.SQL, "Tipo de Pessoa")
        Resume L_FINALLY

    End Sub

    ''' <summary>
    ''' Loads the person's most recent acquisition period into HPA; the DESC order puts the latest
    ''' start first. The Short result is -1 (True) when a row is found, and 0 when there is no row
    ''' or an error occurs.
    ''' </summary>
    Function F_fBuscaHistAqs(ByVal pCodPess As Integer) As Short

        Dim sSql As String

        On Error GoTo L_ERROR

        Dim rsAqs As Recordset

        sSql = "SELECT hfaInicPerAquisitivo,hfaFimPerAquisitivo,hfaQtdeDiasDireito,hfaDiasSaldo,hfaDiasAntecipacao  "
        sSql = sSql & " FROM HIST_FERIAS_AQS WHERE "
        sSql = sSql & " hfaCodPessoa=" & pCodPess
        sSql = sSql & " ORDER BY hfaInicPerAquisitivo DESC"

        rsAqs = HSIS.BDConexao.Execute(sSql, , 0)

        If Not rsAqs.EOF Then
            ' Dates are stored as dd/mm/yyyy text, while the day counts go through
            ' CR_fFormataValor.
            HPA.dtIniAqs = Format6(rsAqs.Fields("hfaInicPerAquisitivo").Value, "dd/mm/yyyy")
            HPA.dtFimAqs = Format6(rsAqs.Fields("hfaFimPerAquisitivo").Value, "dd/mm/yyyy")
            HPA.DirMax = CSng(rsAqs.Fields("hfaQtdeDiasDireito").Value)
            HPA.Saldo = oLib.CR_fFormataValor(rsAqs.Fields("hfaDiasSaldo").Value)
            HPA.Antecip = oLib.CR_fFormataValor(rsAqs.Fields("hfaDiasAntecipacao").Value)
            F_fBuscaHistAqs = True
        Else
            F_fBuscaHistAqs = False
        End If

L_FINALLY:
        If Not rsAqs Is Nothing Then rsAqs.Close()
        rsAqs = Nothing

        Exit Function

L_ERROR:
        ' The error is not reported, so to the caller it looks the same as a person with no
        ' history.
        F_fBuscaHistAqs = False
        Resume L_FINALLY

    End Function

    ''' <summary>
    ''' Counts pending programmed salary and benefit changes for competence PC_lCompetencia and
    ''' checks for pending and rejected admissions. If any of these exist, the user sees the pending
    ''' list before the company selection dialog for the calculation opens.
    ''' </summary>
    Sub F_s76DisparaCalculo()

        On Error GoTo L_ERROR

        Dim iRet As Short

        ' Verificar pendências de remuneração
        Dim oPend76 As o76SalAltProgramada

        Dim iNroSalProg As Integer
        Dim iNroBenProg As Integer

        Dim oBen As o76BenefAltProgramada

        oPend76 = New o76SalAltProgramada()
        ' Each counter object gets the shared connection through SetaConexao, and its database
        ' class, before its count query runs.
        SetaConexao(oPend76.BDConexao)
        oPend76.BDClasse = HSIS.BDClasse
        oPend76.CodEmpresa = HSIS.CodEmpresa
        oPend76.Competencia = PC_lCompetencia
        iNroSalProg = oPend76.CalcNroRegs()

        oBen = New o76BenefAltProgramada()
        SetaConexao(oBen.BD)
        oBen.TipoBanco = HSIS.BDClasse
        oBen.CompetVigencia = PC_lCompetencia
        oBen.TotalSet = True
        iNroBenProg = oBen.CalcNroRegistros(0)

        Dim iAdmPend As Short, iAdmReprov As Short

        iAdmReprov = 0
        ' Each admission check becomes a 0/1 flag. Kind 2 feeds the "pending approval" line below
        ' and kind 3 feeds the "rejected" line.
        If CR77Lib.oModObj.CR_fGetAdmPendentes(HSIS.CodEmpresa, 3) = True Then
            iAdmReprov = 1
        End If

        iAdmPend = 0
        If CR77Lib.oModObj.CR_fGetAdmPendentes(HSIS.CodEmpresa, 2) = True Then
            iAdmPend = 1
        End If

        If iNroSalProg > 0 Or iNroBenProg > 0 Or iAdmPend = 1 Or iAdmReprov = 1 Then
            Load6(f76PendenciasCalculo)
            ' The format puts the last two digits after a slash, so 123405 is shown as 1234/05.
            f76PendenciasCalculo.lblCompet.Caption = Format6(PC_lCompetencia, "####\/0#")
            ' Only a count of exactly 1 uses the singular text. Other counts, zero included, are
            ' padded by "00#", so 7 gives "007 Alterações..." and 0 still adds a "000" line.
            If CShort(iNroSalProg) = 1 Then
                f76PendenciasCalculo.List1.AddItem("001 Alteração salarial programada")
            Else
                f76PendenciasCalculo.List1.AddItem(Format6(iNroSalProg, "00#") & " Alterações salariais programadas")
            End If
            If CShort(iNroBenProg) = 1 Then
                f76PendenciasCalculo.List1.AddItem("001 Alteração de benefício programada")
            Else
                f76PendenciasCalculo.List1.AddItem(Format6(iNroBenProg, "00#") & " Alterações benefícios programadas")
            End If
            If iAdmPend = 1 Then
                f76PendenciasCalculo.List1.AddItem("Há admissões pendentes de aprovação")
            End If
            If iAdmReprov = 1 Then
                f76PendenciasCalculo.List1.AddItem("Há admissões reprovadas pendentes")
            End If
            ' Show(1) is modal, so execution waits here. F_iRetPendencia is read after the form
            ' closes, and 0 ends the routine before the calculation dialog is shown.
            f76PendenciasCalculo.Show(1)
            If F_iRetPendencia = 0 Then Exit Sub
        End If

        ' Reached when there are no pending items or the user chose to go on; Show(0) opens the
        ' dialog without blocking.
        f77DialogoCalculoSelEmp.Show(0)

L_FINALLY:
        Exit Sub

L_ERROR:
        ' The error is shown to the user, and control resumes at L_FINALLY to leave the routine.
        iRet = oErr.CR_ExibeErros(Err.Number, Err.Description, TP_MATRIZ_ERRO.SISTEMA, "Verificação de Pendências", 0)
        Resume L_FINALLY

    End Sub

    ''' <summary>
    ''' Loads the latest programmed vacation row for PP.lCodPess and gozo period pPeriodo into HPF.
    ''' It returns -1 (True) when a row is found and 0 otherwise. For a later period, the gozo and
    ''' abono days of period 1 in the same acquisition period are added to this period's values.
    ''' </summary>
    Function F_fBuscaProgFer(ByVal pPeriodo As Short) As Short

        ' Programação de Férias:
        ' Nos casos em que é um período novo de aquisição, se os dias de uso e fruição (e abono por consequência),
        ' deve considerar os dias do primeiro registro em que faz o “gozo” completo dos dias de direito.
        '-------------------------------------------------------------------------------------------------------------

        Dim sSql As String

        On Error GoTo L_ERROR

        Dim Rs As Recordset

        sSql = "SELECT prfInicPerAquisitivo,prfFimPerAquisitivo,prfInicUsoFruicao,"
        sSql = sSql & " prfDiasGozados,prfDiasAbono,prfDiasSaldo,prfDiasAntecipacao "
        sSql = sSql & " FROM PROGRAMACAO_FERIAS "
        sSql = sSql & " WHERE prfCodPessoa=" & PP.lCodPess
        sSql = sSql & " AND prfNroPeriodoGozo=" & pPeriodo
        sSql = sSql & " ORDER BY prfInicPerAquisitivo DESC, prfInicUsoFruicao DESC"

        Rs = HSIS.BDConexao.Execute(sSql, , 0)

        ' When no row exists, HPF is left as it was and the caller gets 0.
        If Not Rs.EOF Then

            HPF.dtIniAqs = Format6(Rs.Fields("prfInicPerAquisitivo").Value, "dd/mm/yyyy")
            HPF.dtFimAqs = Format6(Rs.Fields("prfFimPerAquisitivo").Value, "dd/mm/yyyy")
            HPF.DGozo = oLib.CR_fFormataValor(Rs.Fields("prfDiasGozados").Value)
            HPF.Abono = oLib.CR_fFormataValor(Rs.Fields("prfDiasAbono").Value)
            HPF.Saldo = oLib.CR_fFormataValor(Rs.Fields("prfDiasSaldo").Value)
            HPF.Antecip = oLib.CR_fFormataValor(Rs.Fields("prfDiasAntecipacao").Value)

            ' HPF.dtIniAqs must already hold the acquisition start from the first query, because
            ' it keys the period-1 lookup. Example: period 2 with 10 gozo days and period 1 with
            ' 20 gives HPF.DGozo = 30.
            If pPeriodo > 1 Then
                ' Programação de Férias:
                ' Nos casos em que é um período novo de aquisição, se os dias de uso e fruição (e abono por consequência),
                ' deve considerar os dias do primeiro registro em que faz o “gozo” completo dos dias de direito.                
                sSql = "SELECT prfInicPerAquisitivo,prfFimPerAquisitivo,prfInicUsoFruicao,"
                sSql = sSql & " prfDiasGozados,prfDiasAbono,prfDiasSaldo,prfDiasAntecipacao "
                sSql = sSql & " FROM PROGRAMACAO_FERIAS "
                sSql = sSql & " WHERE prfCodPessoa=" & PP.lCodPess
                sSql = sSql & " AND prfNroPeriodoGozo=1"
                sSql = sSql & " AND prfInicPerAquisitivo = " & oLib.CR_FormatData(HPF.dtIniAqs, HSIS.BDClasse)
                sSql = sSql & " ORDER BY prfInicPerAquisitivo DESC, prfInicUsoFruicao DESC"

                ' The first recordset is closed before Rs is reassigned, so only one stays open;
                ' L_FINALLY closes the last one.
                Rs.Close()
                Rs = Nothing
                Rs = HSIS.BDConexao.Execute(sSql, , 0)

                If Not Rs.EOF Then
                    HPF.DGozo = HPF.DGozo + oLib.CR_fFormataValor(Rs.Fields("prfDiasGozados").Value)
                    HPF.Abono = HPF.Abono + oLib.CR_fFormataValor(Rs.Fields("prfDiasAbono").Value)
                Else
                    'Se não encontrar o primeiro período de gozo em programação de férias
                    'Então buscar na tabela HIST_FERIAS_GOZO
                    sSql = "SELECT * FROM HIST_FERIAS_GOZO  "
                    sSql = sSql & " WHERE hfgCodPessoa=" & PP.lCodPess
                    sSql = sSql & " AND hfgNroPeriodoGozo = 1"
                    sSql = sSql & " AND hfgInicPerAquisitivo = " & oLib.CR_FormatData(HPF.dtIniAqs, HSIS.BDClasse)
                    sSql = sSql & " ORDER BY hfgInicPerAquisitivo DESC, hfgInicUsofruicao DESC"
                    Rs.Close()
                    Rs = Nothing
                    Rs = HSIS.BDConexao.Execute(sSql, , 0)
                    If Not Rs.EOF Then
                        ' This fallback adds only the gozo days, so in this case HPF.Abono keeps
                        ' the current period's value alone.
                        HPF.DGozo = HPF.DGozo + oLib.CR_fFormataValor(Rs.Fields("hfgDiasGozados").Value)
                    End If
                End If
            End If

            F_fBuscaProgFer = True
        Else
            F_fBuscaProgFer = False
        End If

L_FINALLY:
        If Not Rs Is Nothing Then Rs.Close()
        Rs = Nothing

        Exit Function

L_ERROR:
        ' The error is not reported and the result is 0, the same as when no row is found.
        F_fBuscaProgFer = False
        Resume L_FINALLY
        Resume

    End Function

    ''' <summary>
    ''' Counts the days from pDtInicio to pDtFim, both included, minus the calendar entries of
    ''' occurrence types 1, 2 or 3 for schedule pCodHorar of company P_EmpHorar. Example: a 31-day
    ''' range with 9 such entries returns 22.
    ''' </summary>
    Function F_fDiasVlTransp(ByVal pCodHorar As Short, ByVal pDtInicio As Object, ByVal pDtFim As Object) As Short

        Dim sSql As String
        Dim rs As Recordset

        ' Direcionamento de erro
        On Error GoTo L_ERROR

        sSql = "SELECT Count(hclTipoOcorrencia) as C"
        sSql = sSql & " FROM RGL_HORARIO H, RHL_HORARIO_CALENDARIO HC WHERE "
        sSql = sSql & " H.CodEmpresa='" & Replace(P_EmpHorar, "'", "''") & "'"
        sSql = sSql & " AND H.CodHorario=" & pCodHorar

        ' Calendar rows are matched to the schedule by company and group, not by schedule code.
        sSql = sSql & " AND H.CodEmpresa=HC.CodEmpresa"
        sSql = sSql & " AND H.CodGrupo=HC.CodGrupo"

        sSql = sSql & " AND HC.Dia BETWEEN " & oLib.CR_FormatData(pDtInicio, HSIS.BDClasse)
        sSql = sSql & " AND " & oLib.CR_FormatData(pDtFim, HSIS.BDClasse)
        sSql = sSql & " AND (HC.TipoOcorrencia=1 OR HC.TipoOcorrencia=2 OR HC.TipoOcorrencia=3)"

        rs = HSIS.BDConexao.Execute(sSql, , 0)

        ' DateDiff counts the day boundaries crossed, so adding 1 makes both ends count: the same
        ' start and end date give 1.
        F_fDiasVlTransp = VB6VariantMethods.DateDiff6("d", pDtInicio, pDtFim) + 1

        ' A COUNT without GROUP BY returns one row even when nothing matches, and in that case
        ' nothing is subtracted.
        If rs.EOF = False Then
            F_fDiasVlTransp = F_fDiasVlTransp - rs.Fields("c").Value
        End If

L_FINALLY:
        If Not rs Is Nothing Then rs.Close()
        rs = Nothing

        Exit Function

L_ERROR:
        oErr.CR_TrataErros(Err.Number, ErrorToString(), TP_MATRIZ_ERRO.SQL, "Apuração de Vale Transporte")
        ' On error the result is 0, set after the error has been reported.
        F_fDiasVlTransp = 0
        Resume L_FINALLY
    End Function

End Module
