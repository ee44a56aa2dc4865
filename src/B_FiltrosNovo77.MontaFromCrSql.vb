' Builds the FROM clause of a report or export query as text and stores it in SqlFrom. The caller
' passes the form running the query. Its Name, and for one form its optRel buttons, choose which
' extra tables are joined. Flags in the shared vFiltros array choose the base chain: with
' vFiltros(9).Visivel it starts at FICHAFINANC_HEADER joined to FICHAFINANC_DETALHE, otherwise at
' MATRICULA_EXTERNA, and other flags add optional joins. Every join ends with its own closing
' parenthesis, so the opening parentheses written up front must equal the number of joins appended
' after them.
Partial Module B_FiltrosNovo77


    '=================================================================================
    Private Sub sMontaFROMCrSql77(ByRef pFrm As Object)
        '=================================================================================
        On Error GoTo L_ERRO

        ' Holds the action code returned by the error handler, where 5 means resume at the
        ' statement after the one that failed.
        Dim j As Short
        ' Collects the part of the clause shared by every form in the chosen branch, without the
        ' FROM keyword.
        Dim vSqlFrom As String = ""
        ' The final clause is ' FROM ', then any parentheses the form-specific joins need, then
        ' vSqlFrom, then those joins.
        Dim vSqlFromSup As String = ""

        ' This flag picks the base chain: the FICHAFINANC header and detail tables, or
        ' MATRICULA_EXTERNA in the Else branch.
        If vFiltros(9).Visivel Then

            ' Each optional join gets its opening parenthesis here, tested with the same flag that
            ' later appends the join. For example, with 4 and 12 visible and 5, 8 and 10.Grupo
            ' off, 3 are written here and 11 below, and these 14 are closed by the 11 fixed joins
            ' plus CES_CARGO, MAPA_CUSTO and CENTRO_CUSTO.
            If vFiltros(4).Visivel Then vSqlFrom = vSqlFrom & "("
            If vFiltros(5).Visivel Then vSqlFrom = vSqlFrom & "("
            If vFiltros(8).Visivel Then vSqlFrom = vSqlFrom & "("
            ' Index 10 is tested on Grupo, not Visivel, matching the test that appends
            ' GRUPAMENTO_RUBRICA below.
            If vFiltros(10).Grupo Then vSqlFrom = vSqlFrom & "("
            If vFiltros(12).Visivel Then vSqlFrom = vSqlFrom & "("
            ' vFiltros(12) is tested twice because it appends two joins, MAPA_CUSTO and
            ' CENTRO_CUSTO.
            If vFiltros(12).Visivel Then vSqlFrom = vSqlFrom & "("

            ' Eleven fixed parentheses, one for each fixed join from FICHAFINANC_DETALHE through
            ' SIS_RESTRICAO_EFL_USR; adding or removing a fixed join below means changing this
            ' count.
            vSqlFrom = vSqlFrom & "("
            vSqlFrom = vSqlFrom & "("
            vSqlFrom = vSqlFrom & "("
            vSqlFrom = vSqlFrom & "("
            vSqlFrom = vSqlFrom & "("
            vSqlFrom = vSqlFrom & "("
            vSqlFrom = vSqlFrom & "("
            vSqlFrom = vSqlFrom & "("
            vSqlFrom = vSqlFrom & "("
            vSqlFrom = vSqlFrom & "("
            vSqlFrom = vSqlFrom & "("

            ' Header and detail rows are matched on six key columns, so a detail row pairs only
            ' with the header that shares all six values.
            vSqlFrom = vSqlFrom & "FICHAFINANC_HEADER INNER JOIN FICHAFINANC_DETALHE ON "
            vSqlFrom = vSqlFrom & "FICHAFINANC_HEADER.fihCaracFolha = FICHAFINANC_DETALHE.finCaracFolha"
            vSqlFrom = vSqlFrom & " AND "
            vSqlFrom = vSqlFrom & "FICHAFINANC_HEADER.fihDtInicVigencia = FICHAFINANC_DETALHE.finDtInicVigencia"
            vSqlFrom = vSqlFrom & " AND "
            vSqlFrom = vSqlFrom & "FICHAFINANC_HEADER.fihDataCompet = FICHAFINANC_DETALHE.finDataCompet"
            vSqlFrom = vSqlFrom & " AND "
            vSqlFrom = vSqlFrom & "FICHAFINANC_HEADER.fihTipoFolhaSecund = FICHAFINANC_DETALHE.finTipoFolhaSecund"
            vSqlFrom = vSqlFrom & " AND "
            vSqlFrom = vSqlFrom & "FICHAFINANC_HEADER.fihTipoFolha = FICHAFINANC_DETALHE.finTipoFolha"
            vSqlFrom = vSqlFrom & " AND "
            vSqlFrom = vSqlFrom & "FICHAFINANC_HEADER.fihCodPessoa = FICHAFINANC_DETALHE.finCodPessoa"
            vSqlFrom = vSqlFrom & ") "
            ' FILIAL is found by the header's company and branch number, and EMPRESA is then
            ' reached through FILIAL.
            vSqlFrom = vSqlFrom & "INNER JOIN FILIAL ON FICHAFINANC_HEADER.fihCodEmpresa = FILIAL.filCodEmpresa" & _
                                          " AND FICHAFINANC_HEADER.fihNroFilial = FILIAL.filNroFilial" & _
                                   ") "
            vSqlFrom = vSqlFrom & "INNER JOIN EMPRESA ON FILIAL.filCodEmpresa = EMPRESA.empCodEmpresa" & _
                                      ") "
            vSqlFrom = vSqlFrom & "INNER JOIN EMPRESA_DESCRITOR ON EMPRESA.empCodEmpresa = EMPRESA_DESCRITOR.dcrCodEmpresa" & _
                                      ") "
            ' All the person tables are joined on the header's fihCodPessoa rather than on each
            ' other. Because they are inner joins, their order affects only the nesting, not which
            ' rows match.
            vSqlFrom = vSqlFrom & "INNER JOIN MATRICULA_EXTERNA ON FICHAFINANC_HEADER.fihCodPessoa = MATRICULA_EXTERNA.mteCodPessoa" & _
                                  ") "
            vSqlFrom = vSqlFrom & "INNER JOIN PESSOA_FIS_FUNC ON FICHAFINANC_HEADER.fihCodPessoa = PESSOA_FIS_FUNC.pffCodPessoa" & _
                              ") "
            vSqlFrom = vSqlFrom & "INNER JOIN PESSOA_FISICA ON FICHAFINANC_HEADER.fihCodPessoa = PESSOA_FISICA.pfiCodPessoa" & _
                          ") "
            vSqlFrom = vSqlFrom & "INNER JOIN PESSOA_FUNC ON FICHAFINANC_HEADER.fihCodPessoa = PESSOA_FUNC.pfuCodPessoa" & _
                      ") "
            vSqlFrom = vSqlFrom & "INNER JOIN PESSOA_PESS ON FICHAFINANC_HEADER.fihCodPessoa = PESSOA_PESS.pesCodPessoa" & _
                  ") "
            ' LOTACAO needs EMPRESA_DESCRITOR already joined, because its company key comes from
            ' dcrCodEmpLotac while the lotação code comes from the header.
            vSqlFrom = vSqlFrom & "INNER JOIN LOTACAO ON EMPRESA_DESCRITOR.dcrCodEmpLotac = LOTACAO.lotCodEmpresa" & _
                                     " AND FICHAFINANC_HEADER.fihCodLotacao = LOTACAO.lotCodlotacao" & _
                          ") "
            ' SIS_RESTRICAO_EFL_USR is an inner join on company, branch and lotação, so a header
            ' row with no matching row there is dropped from the result.
            vSqlFrom = vSqlFrom & "INNER JOIN SIS_RESTRICAO_EFL_USR ON FICHAFINANC_HEADER.fihCodEmpresa = SIS_RESTRICAO_EFL_USR.CodEmpresa" & _
                                           " AND FICHAFINANC_HEADER.fihNroFilial = SIS_RESTRICAO_EFL_USR.NroFilial" & _
                                           " AND FICHAFINANC_HEADER.fihCodLotacao = SIS_RESTRICAO_EFL_USR.CodLotacao" & _
                ") "
            ' The optional joins come after every fixed join, so they can read any fixed table.
            ' CES_CARGO is keyed by the header's fihCodCargo.
            If vFiltros(4).Visivel Then
                vSqlFrom = vSqlFrom & "LEFT JOIN CES_CARGO ON FICHAFINANC_HEADER.fihCodCargo = CES_CARGO.CodCargo NULL" & _
                    ") "
            End If
            ' GPRS is an inner join, so turning this filter on also removes header rows with no
            ' matching GPRS row.
            If vFiltros(5).Visivel Then
                vSqlFrom = vSqlFrom & "INNER JOIN GPRS ON FICHAFINANC_HEADER.fihCodEmpresa = GPRS.grpCodEmpresa" & _
                                          " AND FICHAFINANC_HEADER.fihCodGRPS = GPRS.grpCodGRPS" & _
                               ") "
            End If
            ' BANCO_AGENCIA reads PESSOA_FUNC, which the fixed chain has already joined.
            If vFiltros(8).Visivel Then
                vSqlFrom = vSqlFrom & "LEFT JOIN BANCO_AGENCIA ON PESSOA_FUNC.pfuCodBancoPgto = BANCO_AGENCIA.bcoCodBancoAgencia NULL" & _
                        ") "
            End If
            ' This join reads FICHAFINANC_DETALHE and EMPRESA_DESCRITOR, which are both in the
            ' chain, and gives GRUPAMENTO_RUBRICA its rubric and company keys.
            If vFiltros(10).Grupo Then
                vSqlFrom = vSqlFrom & "INNER JOIN GRUPAMENTO_RUBRICA ON FICHAFINANC_DETALHE.finCodigoRubrica = GRUPAMENTO_RUBRICA.grrCodigoRubrica" & _
                                             " AND EMPRESA_DESCRITOR.dcrCodEmpRubrica = GRUPAMENTO_RUBRICA.grrCodEmpresa" & _
                       ") "
            End If
            ' MAPA_CUSTO must come before CENTRO_CUSTO, because the CENTRO_CUSTO condition reads
            ' MAPA_CUSTO.mapCodCentroCusto.
            If vFiltros(12).Visivel Then
                vSqlFrom = vSqlFrom & "LEFT JOIN MAPA_CUSTO ON LOTACAO.lotCodEmpresa = MAPA_CUSTO.mapCodEmpresa NULL" & _
                                        " AND LOTACAO.lotCodlotacao = MAPA_CUSTO.mapCodlotacao NULL" & _
                    ") "
                vSqlFrom = vSqlFrom & "LEFT JOIN CENTRO_CUSTO ON MAPA_CUSTO.mapCodCentroCusto = CENTRO_CUSTO.ccuCodCentroCusto NULL" & _
                                 ") "
            End If

            ' pFrm is late-bound, so Name is read at run time. A form not listed falls to Case
            ' Else and gets vSqlFrom alone.
            vSqlFromSup = " FROM "
            Select Case pFrm.Name
                ' Two more parentheses, one for each prestador join below. The first of those
                ' joins reads GRUPAMENTO_RUBRICA columns, which vSqlFrom holds only when
                ' vFiltros(10).Grupo is set.
                Case "frmGeraBnf"
                    vSqlFromSup = vSqlFromSup & "("
                    vSqlFromSup = vSqlFromSup & "("
                    vSqlFromSup = vSqlFromSup & vSqlFrom
                    vSqlFromSup = vSqlFromSup & "INNER JOIN PRESTADOR_VINC_BNF_GRP_RUB ON GRUPAMENTO_RUBRICA.grrCodEmpresa = PRESTADOR_VINC_BNF_GRP_RUB.P_EmpRubrica" & _
                                                                                " AND GRUPAMENTO_RUBRICA.grrCodGrupo = PRESTADOR_VINC_BNF_GRP_RUB.CodGrupo" & _
                                                                                " AND GRUPAMENTO_RUBRICA.grrCodSubGrupo = PRESTADOR_VINC_BNF_GRP_RUB.CodSubGrupo" & _
                                                                                     ") "
                    ' PRESTADOR_VINC_LOCAL_EFL ties the provider found through the rubric group to
                    ' the header's company, branch and lotação, so only rows whose location is
                    ' linked to that provider remain.
                    vSqlFromSup = vSqlFromSup & "INNER JOIN PRESTADOR_VINC_LOCAL_EFL ON " & _
                                                    "PRESTADOR_VINC_LOCAL_EFL.P_EmpPrest = PRESTADOR_VINC_BNF_GRP_RUB.P_EmpPrest" & _
                                                    " AND " & _
                                                    "PRESTADOR_VINC_LOCAL_EFL.CodPrestador = PRESTADOR_VINC_BNF_GRP_RUB.CodPrestador" & _
                                                    " AND " & _
                                                    "FICHAFINANC_HEADER.fihCodEmpresa = PRESTADOR_VINC_LOCAL_EFL.CodEmpresa" & _
                                                    " AND " & _
                                                    "FICHAFINANC_HEADER.fihNroFilial = PRESTADOR_VINC_LOCAL_EFL.NroFilial" & _
                                                    " AND " & _
                                                    "FICHAFINANC_HEADER.fihCodLotacao = PRESTADOR_VINC_LOCAL_EFL.Codlotacao" & _
                                             ") "
                ' This form gets the shared chain with no extra joins, the same result as Case
                ' Else.
                Case "frmDBA000416"
                    vSqlFromSup = vSqlFromSup & vSqlFrom

                ' Both chart forms add RUBRICA and TIPOFOLHA. Each is keyed by a code from the
                ' detail or header plus a company code from EMPRESA_DESCRITOR, which is already in
                ' the chain.
                Case "frmMELRENORChGrafi", "frmRALTAVELChGrafi"
                    vSqlFromSup = vSqlFromSup & "("
                    vSqlFromSup = vSqlFromSup & "("
                    vSqlFromSup = vSqlFromSup & vSqlFrom

                    vSqlFromSup = vSqlFromSup & "INNER JOIN RUBRICA ON FICHAFINANC_DETALHE.finCodigoRubrica = RUBRICA.rubCodigoRubrica" & _
                                                 " AND EMPRESA_DESCRITOR.dcrCodEmpRubrica = RUBRICA.rubCodEmpresa" & _
                                        ") "
                    vSqlFromSup = vSqlFromSup & "INNER JOIN TIPOFOLHA ON FICHAFINANC_HEADER.fihTipoFolhaSecund = TIPOFOLHA.tflCodFolha" & _
                                                " AND EMPRESA_DESCRITOR.dcrCodEmpTpFolha = TIPOFOLHA.tflCodEmpresa" & _
                                        ") "

                Case Else
                    vSqlFromSup = vSqlFromSup & vSqlFrom
            End Select

        Else
            ' The same parenthesis rule as the other branch applies here, but there is no
            ' vFiltros(10) join, and this chain has no FICHAFINANC_DETALHE.
            If vFiltros(4).Visivel Then vSqlFrom = vSqlFrom & "("
            If vFiltros(5).Visivel Then vSqlFrom = vSqlFrom & "("
            If vFiltros(8).Visivel Then vSqlFrom = vSqlFrom & "("
            If vFiltros(12).Visivel Then vSqlFrom = vSqlFrom & "("
            If vFiltros(12).Visivel Then vSqlFrom = vSqlFrom & "("
            ' Nine fixed parentheses close over the nine fixed joins from FILIAL through
            ' SIS_RESTRICAO_EFL_USR.
            vSqlFrom = vSqlFrom & "("
            vSqlFrom = vSqlFrom & "("
            vSqlFrom = vSqlFrom & "("
            vSqlFrom = vSqlFrom & "("
            vSqlFrom = vSqlFrom & "("
            vSqlFrom = vSqlFrom & "("
            vSqlFrom = vSqlFrom & "("
            vSqlFrom = vSqlFrom & "("
            vSqlFrom = vSqlFrom & "("
            ' MATRICULA_EXTERNA is the base table. FILIAL is matched by its branch and company,
            ' and the person tables are then keyed by mteCodPessoa.
            vSqlFrom = vSqlFrom & "MATRICULA_EXTERNA INNER JOIN FILIAL ON MATRICULA_EXTERNA.mteNroFilial = FILIAL.filNroFilial" & _
                                                " AND MATRICULA_EXTERNA.mteCodEmpresa = FILIAL.filCodEmpresa" & _
                                       ") "
            vSqlFrom = vSqlFrom & "INNER JOIN EMPRESA ON FILIAL.filCodEmpresa = EMPRESA.empCodEmpresa" & _
                                      ") "
            vSqlFrom = vSqlFrom & "INNER JOIN EMPRESA_DESCRITOR ON EMPRESA.empCodEmpresa = EMPRESA_DESCRITOR.dcrCodEmpresa" & _
                                      ") "
            vSqlFrom = vSqlFrom & "INNER JOIN PESSOA_FIS_FUNC ON MATRICULA_EXTERNA.mteCodPessoa = PESSOA_FIS_FUNC.pffCodPessoa" & _
                                  ") "
            vSqlFrom = vSqlFrom & "INNER JOIN PESSOA_FISICA ON MATRICULA_EXTERNA.mteCodPessoa = PESSOA_FISICA.pfiCodPessoa" & _
                            ") "
            vSqlFrom = vSqlFrom & "INNER JOIN PESSOA_FUNC ON MATRICULA_EXTERNA.mteCodPessoa = PESSOA_FUNC.pfuCodPessoa" & _
                    ") "
            vSqlFrom = vSqlFrom & "INNER JOIN PESSOA_PESS ON MATRICULA_EXTERNA.mteCodPessoa = PESSOA_PESS.pesCodPessoa" & _
                ") "
            ' Here the lotação code comes from PESSOA_FUNC.pfuCodLotacao, so PESSOA_FUNC must be
            ' joined before both LOTACAO and SIS_RESTRICAO_EFL_USR.
            vSqlFrom = vSqlFrom & "INNER JOIN LOTACAO ON EMPRESA_DESCRITOR.dcrCodEmpLotac = LOTACAO.lotCodEmpresa" & _
                                   " AND PESSOA_FUNC.pfuCodLotacao = LOTACAO.lotCodlotacao" & _
                        ") "
            vSqlFrom = vSqlFrom & "INNER JOIN SIS_RESTRICAO_EFL_USR ON MATRICULA_EXTERNA.mteCodEmpresa = SIS_RESTRICAO_EFL_USR.CodEmpresa" & _
                                         " AND MATRICULA_EXTERNA.mteNroFilial = SIS_RESTRICAO_EFL_USR.NroFilial" & _
                                         " AND PESSOA_FUNC.pfuCodLotacao = SIS_RESTRICAO_EFL_USR.CodLotacao" & _
                ") "

            ' The optional joins here read person-level codes, such as pffCodCargo and pfuCodGRPS,
            ' where the other branch reads header columns.
            If vFiltros(4).Visivel Then
                vSqlFrom = vSqlFrom & "LEFT JOIN CES_CARGO ON PESSOA_FIS_FUNC.pffCodCargo = CES_CARGO.CodCargo NULL" & _
                    ") "
            End If
            If vFiltros(5).Visivel Then
                vSqlFrom = vSqlFrom & "INNER JOIN GPRS ON MATRICULA_EXTERNA.mteCodEmpresa = GPRS.grpCodEmpresa AND PESSOA_FUNC.pfuCodGRPS = GPRS.grpCodGRPS" & _
                                       ") "
            End If
            If vFiltros(8).Visivel Then
                vSqlFrom = vSqlFrom & "LEFT JOIN BANCO_AGENCIA ON PESSOA_FUNC.pfuCodBancoPgto = BANCO_AGENCIA.bcoCodBancoAgencia NULL" & _
                        ") "
            End If
            If vFiltros(12).Visivel Then
                vSqlFrom = vSqlFrom & "LEFT JOIN MAPA_CUSTO ON  LOTACAO.lotCodEmpresa = MAPA_CUSTO.mapCodEmpresa NULL" & _
                                        " AND LOTACAO.lotCodlotacao = MAPA_CUSTO.mapCodlotacao NULL" & _
                    ") "
                vSqlFrom = vSqlFrom & "LEFT JOIN CENTRO_CUSTO ON MAPA_CUSTO.mapCodCentroCusto = CENTRO_CUSTO.ccuCodCentroCusto NULL" & _
                                          ") "
            End If

            vSqlFromSup = " FROM "
            Select Case pFrm.Name
                ' For Dependentes, four extra parentheses cover the four dependant joins at the
                ' end. vFiltros(15) adds one for PROJETO_TIME, and the four fixed ones cover
                ' SINDICATO, the two horário tables and TIPO_PESSOA.
                Case "f77ExpColaboradores", "f77ExpDependentes"

                    If pFrm.Name = "f77ExpDependentes" Then
                        vSqlFromSup = vSqlFromSup & "("
                        vSqlFromSup = vSqlFromSup & "("
                        vSqlFromSup = vSqlFromSup & "("
                        vSqlFromSup = vSqlFromSup & "("
                    End If
                    ' This is tested with the same flag that appends PROJETO_TIME below, so the
                    ' count of parentheses and joins stays equal.
                    If vFiltros(15).Visivel Then vSqlFromSup = vSqlFromSup & "("

                    vSqlFromSup = vSqlFromSup & "("
                    vSqlFromSup = vSqlFromSup & "("
                    vSqlFromSup = vSqlFromSup & "("
                    vSqlFromSup = vSqlFromSup & "("

                    vSqlFromSup = vSqlFromSup & vSqlFrom

                    If vFiltros(15).Visivel Then
                        vSqlFromSup = vSqlFromSup & "LEFT JOIN PROJETO_TIME ON PESSOA_FUNC.pfuCodTime = PROJETO_TIME.CodTime NULL" & _
                                ") "
                    End If

                    ' These are left joins, so a person with no sindicato or horário keeps the row
                    ' and gets empty columns.
                    vSqlFromSup = vSqlFromSup & "LEFT JOIN SINDICATO ON PESSOA_FIS_FUNC.pffCodSindicato = SINDICATO.sinCodSindicato NULL" & _
                                ") "
                    vSqlFromSup = vSqlFromSup & "LEFT JOIN RGL_HORARIO ON PESSOA_FIS_FUNC.pffCodHorario = RGL_HORARIO.CodHorario NULL" & _
                                ") "
                    ' RGL_GRUPO_HORARIO has to follow RGL_HORARIO, because its condition reads
                    ' RGL_HORARIO.CodEmpresa and CodGrupo.
                    vSqlFromSup = vSqlFromSup & "LEFT JOIN RGL_GRUPO_HORARIO ON RGL_HORARIO.CodEmpresa = RGL_GRUPO_HORARIO.CodEmpresa NULL" & _
                                              " AND RGL_HORARIO.CodGrupo = RGL_GRUPO_HORARIO.CodGrupo NULL" & _
                                ") "
                    ' TIPO_PESSOA is an inner join, so a person whose pesTipoPessoa has no row
                    ' there is dropped.
                    vSqlFromSup = vSqlFromSup & "INNER JOIN TIPO_PESSOA ON PESSOA_PESS.pesTipoPessoa = TIPO_PESSOA.tppCodTipoPessoa" & _
                            ") "
                    If pFrm.Name = "f77ExpDependentes" Then

                        ' This gives one row per dependant. DEPENDENTE is an inner join, so
                        ' persons without dependants are excluded, while the left join to
                        ' DEPENDENTE_SAL_FAMILIA keeps dependants who have no row there.
                        vSqlFromSup = vSqlFromSup & "INNER JOIN DEPENDENTE ON MATRICULA_EXTERNA.mteCodPessoa = DEPENDENTE.depCodPessoa" & _
                            ") "
                        vSqlFromSup = vSqlFromSup & "LEFT JOIN DEPENDENTE_SAL_FAMILIA ON DEPENDENTE.depNroDepend = DEPENDENTE_SAL_FAMILIA.dsfNroDepend NULL" & _
                                                  " AND DEPENDENTE.depCodPessoa = DEPENDENTE_SAL_FAMILIA.dsfCodPessoa" & _
                            ") "

                        vSqlFromSup = vSqlFromSup & "INNER JOIN TIPO_DEPEND ON DEPENDENTE.depTipoDepend = TIPO_DEPEND.tdpTipoDepend" & _
                            ") "

                        vSqlFromSup = vSqlFromSup & "INNER JOIN TIPBENEF ON DEPENDENTE.depTipoBeneficiario = TIPBENEF.cadCodDetAssunto" & _
                            ") "
                    End If

                Case "f77BaixadaRelatorio"

                    ' Select Case True runs the first case whose optRel value is True. Option 0
                    ' needs one parenthesis and options 1 to 4 need two. If none is set, neither
                    ' select adds anything and the clause is the plain chain.
                    Select Case True
                        Case pFrm.optRel(0).value
                            vSqlFromSup = vSqlFromSup & "("
                        Case pFrm.optRel(1).value, pFrm.optRel(2).value, pFrm.optRel(3).value, pFrm.optRel(4).value
                            vSqlFromSup = vSqlFromSup & "("
                            vSqlFromSup = vSqlFromSup & "("
                    End Select

                    vSqlFromSup = vSqlFromSup & vSqlFrom

                    Select Case True
                        Case pFrm.optRel(0).value
                            vSqlFromSup = vSqlFromSup & "INNER JOIN BXD_BAIXADA ON MATRICULA_EXTERNA.mteCodPessoa = BXD_BAIXADA.CodPessoa" & _
                                    ") "

                        ' Options 1 and 4 join BXD_BAIXADA and BXD_BAIXADA_DET, each keyed only by
                        ' the person code.
                        Case pFrm.optRel(1).value, pFrm.optRel(4).value
                            vSqlFromSup = vSqlFromSup & "INNER JOIN BXD_BAIXADA ON MATRICULA_EXTERNA.mteCodPessoa = BXD_BAIXADA.CodPessoa" & _
                                    ") "
                            vSqlFromSup = vSqlFromSup & "INNER JOIN BXD_BAIXADA_DET ON MATRICULA_EXTERNA.mteCodPessoa = BXD_BAIXADA_DET.CodPessoa" & _
                                    ") "

                        ' Option 2 reads BXD_HIST_BAIXADA where the other options read
                        ' BXD_BAIXADA.
                        Case pFrm.optRel(2).value
                            vSqlFromSup = vSqlFromSup & "INNER JOIN BXD_HIST_BAIXADA ON MATRICULA_EXTERNA.mteCodPessoa = BXD_HIST_BAIXADA.CodPessoa " & _
                                    ") "
                            vSqlFromSup = vSqlFromSup & "INNER JOIN BXD_BAIXADA_DET ON MATRICULA_EXTERNA.mteCodPessoa = BXD_BAIXADA_DET.CodPessoa " & _
                                    ") "

                        ' Option 3 appends the same two tables as options 1 and 4.
                        Case pFrm.optRel(3).value
                            vSqlFromSup = vSqlFromSup & "INNER JOIN BXD_BAIXADA ON MATRICULA_EXTERNA.mteCodPessoa = BXD_BAIXADA.CodPessoa " & _
                                    ") "
                            vSqlFromSup = vSqlFromSup & "INNER JOIN BXD_BAIXADA_DET ON MATRICULA_EXTERNA.mteCodPessoa = BXD_BAIXADA_DET.CodPessoa " & _
                                      ") "
                    End Select

                ' One parenthesis for the single HIST_AFASTAMENTO inner join, so only persons with
                ' a row in that table remain.
                Case "f77RelSalMat"

                    vSqlFromSup = vSqlFromSup & "("
                    vSqlFromSup = vSqlFromSup & vSqlFrom
                    vSqlFromSup = vSqlFromSup & "INNER JOIN HIST_AFASTAMENTO ON MATRICULA_EXTERNA.mteCodPessoa = HIST_AFASTAMENTO.hafCodPessoa" & _
                             ") "

                ' Eight parentheses, one for each join below from BNF_OPCAO_PESSOA through
                ' DEPENDENTE_SAL_FAMILIA.
                Case "f77ExpBnfColDep"

                    vSqlFromSup = vSqlFromSup & "("
                    vSqlFromSup = vSqlFromSup & "("
                    vSqlFromSup = vSqlFromSup & "("
                    vSqlFromSup = vSqlFromSup & "("
                    vSqlFromSup = vSqlFromSup & "("
                    vSqlFromSup = vSqlFromSup & "("
                    vSqlFromSup = vSqlFromSup & "("
                    vSqlFromSup = vSqlFromSup & "("

                    vSqlFromSup = vSqlFromSup & vSqlFrom

                    vSqlFromSup = vSqlFromSup & "INNER JOIN BNF_OPCAO_PESSOA ON MATRICULA_EXTERNA.mteCodPessoa = BNF_OPCAO_PESSOA.bopCodPessoa" & _
                                               ") "
                    ' The plan value is matched on type, faixa, plan and benefit from the person's
                    ' option, plus the benefit company taken from EMPRESA_DESCRITOR.
                    vSqlFromSup = vSqlFromSup & "INNER JOIN BNF_PLANO_VALOR ON BNF_OPCAO_PESSOA.bopTipoBeneficiario = BNF_PLANO_VALOR.bpvTipoBeneficiario" & _
                                                    " AND BNF_OPCAO_PESSOA.bopNroFaixa = BNF_PLANO_VALOR.bpvNroFaixa" & _
                                                    " AND BNF_OPCAO_PESSOA.bopCodPlano = BNF_PLANO_VALOR.bpvCodPlano" & _
                                                    " AND BNF_OPCAO_PESSOA.bopCodBeneficio = BNF_PLANO_VALOR.bpvCodBeneficio" & _
                                                    " AND EMPRESA_DESCRITOR.dcrCodEmpBenef = BNF_PLANO_VALOR.bpvCodEmpresa" & _
                                             ") "
                    vSqlFromSup = vSqlFromSup & "INNER JOIN BNF_BENEFICIO_PLANO ON BNF_PLANO_VALOR.bpvCodPlano = BNF_BENEFICIO_PLANO.bnpCodPlano" & _
                                            " AND BNF_PLANO_VALOR.bpvCodBeneficio = BNF_BENEFICIO_PLANO.bnpCodBeneficio" & _
                                            " AND BNF_PLANO_VALOR.bpvCodEmpresa = BNF_BENEFICIO_PLANO.bnpCodEmpresa" & _
                                   ") "
                    vSqlFromSup = vSqlFromSup & "INNER JOIN BENEFICIO ON BNF_BENEFICIO_PLANO.bnpCodBeneficio = BENEFICIO.bnfCodBeneficio" & _
                                             " AND BNF_BENEFICIO_PLANO.bnpCodEmpresa = BENEFICIO.bnfCodEmpresa" & _
                                     ") "
                    ' PRESTADOR_BENEFICIO must follow BENEFICIO, because its condition reads
                    ' bnfCodPrestador.
                    vSqlFromSup = vSqlFromSup & "INNER JOIN PRESTADOR_BENEFICIO ON EMPRESA_DESCRITOR.dcrCodEmpPrest = PRESTADOR_BENEFICIO.prsCodEmpresa" & _
                                            " AND BENEFICIO.bnfCodPrestador = PRESTADOR_BENEFICIO.prsCodPrestador" & _
                                       ") "
                    vSqlFromSup = vSqlFromSup & "INNER JOIN TIPBENEF ON BNF_OPCAO_PESSOA.bopTipoBeneficiario = TIPBENEF.cadCodDetAssunto" & _
                                    ") "
                    ' DEPENDENTE is a left join, so options with no matching dependant row stay in
                    ' the result.
                    vSqlFromSup = vSqlFromSup & "LEFT JOIN DEPENDENTE ON BNF_OPCAO_PESSOA.bopNroDependente = DEPENDENTE.depNroDepend NULL" & _
                                            " AND BNF_OPCAO_PESSOA.bopCodPessoa = DEPENDENTE.depCodPessoa" & _
                                      ") "
                    vSqlFromSup = vSqlFromSup & "LEFT JOIN DEPENDENTE_SAL_FAMILIA ON DEPENDENTE.depNroDepend = DEPENDENTE_SAL_FAMILIA.dsfNroDepend NULL" & _
                                               " AND DEPENDENTE.depCodPessoa = DEPENDENTE_SAL_FAMILIA.dsfCodPessoa NULL" & _
                                ")"

                ' Three parentheses cover three left joins, so persons with no benefit option are
                ' kept with empty benefit columns.
                Case "frmArqGrcBnf"

                    vSqlFromSup = vSqlFromSup & "("
                    vSqlFromSup = vSqlFromSup & "("
                    vSqlFromSup = vSqlFromSup & "("
                    vSqlFromSup = vSqlFromSup & vSqlFrom
                    vSqlFromSup = vSqlFromSup & "LEFT JOIN BNF_OPCAO_PESSOA ON MATRICULA_EXTERNA.mteCodPessoa = BNF_OPCAO_PESSOA.bopCodPessoa" & _
                                               ") "
                    vSqlFromSup = vSqlFromSup & "LEFT JOIN BNF_BENEFICIO_PLANO ON " & _
                                                        "BNF_OPCAO_PESSOA.bopCodPlano = BNF_BENEFICIO_PLANO.bnpCodPlano" & _
                                                        " AND " & _
                                                        "BNF_OPCAO_PESSOA.bopCodBeneficio = BNF_BENEFICIO_PLANO.bnpCodBeneficio" & _
                                                   ") "
                    vSqlFromSup = vSqlFromSup & "LEFT JOIN BENEFICIO ON " & _
                                                        "BNF_BENEFICIO_PLANO.bnpCodBeneficio = BENEFICIO.bnfCodBeneficio" & _
                                                        " AND " & _
                                                        "BNF_BENEFICIO_PLANO.bnpCodEmpresa = BENEFICIO.bnfCodEmpresa" & _
                                          ") "

                ' Because of the left join to DEPENDENTE, a person with several dependants yields
                ' one row per dependant, and a person with none still yields one row.
                Case "frmInterOdonto"

                    vSqlFromSup = vSqlFromSup & "("
                    vSqlFromSup = vSqlFromSup & vSqlFrom
                    vSqlFromSup = vSqlFromSup & "LEFT JOIN DEPENDENTE ON MATRICULA_EXTERNA.mteCodPessoa = DEPENDENTE.depCodPessoa" & _
                                  ") "

                Case Else
                    vSqlFromSup = vSqlFromSup & vSqlFrom
            End Select

        End If

        ' This is the routine's only result: it returns nothing and writes the clause to SqlFrom.
        SqlFrom = vSqlFromSup

L_SAI:
        Exit Sub

L_ERRO:

        ' CR_TrataErros receives the error number, the message and the routine name with Erl, and
        ' its return value decides how the routine continues.
        j = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "sMontaFROMCrSql77 - Linha: " & Erl())
        ' A return of 5 resumes after the failing statement. Any other code leaves through L_SAI,
        ' which skips the assignment to SqlFrom.
        If j = 5 Then Resume Next
        Resume L_SAI

    End Sub

End Module
