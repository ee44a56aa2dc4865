' Builds the FROM clause of a SQL query for the calling form and stores it in SqlFrom, unless
' bUsaCrSql hands the work to sMontaFROMCrSql77. When vFiltros(9) is visible, the core chain of
' joins starts from the financial header and detail tables; otherwise it starts from
' MATRICULA_EXTERNA. Optional joins are added from the Visivel or Grupo flags of vFiltros and from
' bUsaSisEFL. A Select on pFrm.Name then wraps that chain in more joins for specific forms. Every
' join after the first is closed with ") ", so the number of "(" written up front must equal the
' number of joins appended later.
Imports VBLibrary

Partial Module B_FiltrosNovo77

#Region " Módulo para formação da SQL "

	'--------------------------------------------------------------------------------
	Private Sub sMontaFROM77(ByRef pFrm As Object)
		'--------------------------------------------------------------------------------
		On Error GoTo LbErro

		' sTmp holds the core join chain; sSQLFROM receives " FROM " and any form-specific
		' wrapping and joins around it.
		Dim sTmp As String = "", sSQLFROM As String = ""

		' When bUsaCrSql is set, this routine never assigns SqlFrom itself.
		If Not bUsaCrSql Then

			'Início do JOIN - buscando os dados
			If vFiltros(9).Visivel = True Then

				' Each optional join needs its "(" written before the first table, and the test
				' for each one here must match the later test that appends the join. Example: with
				' vFiltros(4) and vFiltros(8) visible and bUsaSisEFL off, 2 + 10 = 12 openings
				' come before FICHAFINANC_HEADER and 12 ") " follow.
				If vFiltros(4).Visivel = True Then
					sTmp = sTmp & "("
				End If

				If vFiltros(5).Visivel = True Then
					sTmp = sTmp & "("
				End If

				If vFiltros(8).Visivel = True Then
					sTmp = sTmp & "("
				End If

				' vFiltros(10) is tested on Grupo, not Visivel, both here and where its join is
				' appended.
				If vFiltros(10).Grupo = True Then
					sTmp = sTmp & "("
				End If

				' Two openings, because MAPA_CUSTO and CENTRO_CUSTO are joined as two separate
				' steps.
				If vFiltros(12).Visivel = True Then
					sTmp = sTmp & "("
					sTmp = sTmp & "("
				End If

				If bUsaSisEFL Then
					sTmp = sTmp & "("
				End If

				' These ten fixed openings match the ten closings of the base chain: the
				' header-detail join plus the nine joins through LOTACAO.
				sTmp = sTmp & "("
				sTmp = sTmp & "("
				sTmp = sTmp & "("
				sTmp = sTmp & "("
				sTmp = sTmp & "("
				sTmp = sTmp & "("
				sTmp = sTmp & "("
				sTmp = sTmp & "("
				sTmp = sTmp & "("
				sTmp = sTmp & "("
				' Header and detail are matched on six key columns, so each detail row pairs only
				' with its own header.
				sTmp = sTmp & "FICHAFINANC_HEADER INNER JOIN FICHAFINANC_DETALHE ON "
				sTmp = sTmp & "FICHAFINANC_HEADER.fihCaracFolha = FICHAFINANC_DETALHE.finCaracFolha"
				sTmp = sTmp & " AND "
				sTmp = sTmp & "FICHAFINANC_HEADER.fihDtInicVigencia = FICHAFINANC_DETALHE.finDtInicVigencia"
				sTmp = sTmp & " AND "
				sTmp = sTmp & "FICHAFINANC_HEADER.fihDataCompet = FICHAFINANC_DETALHE.finDataCompet"
				sTmp = sTmp & " AND "
				sTmp = sTmp & "FICHAFINANC_HEADER.fihTipoFolhaSecund = FICHAFINANC_DETALHE.finTipoFolhaSecund"
				sTmp = sTmp & " AND "
				sTmp = sTmp & "FICHAFINANC_HEADER.fihTipoFolha = FICHAFINANC_DETALHE.finTipoFolha"
				sTmp = sTmp & " AND "
				sTmp = sTmp & "FICHAFINANC_HEADER.fihCodPessoa = FICHAFINANC_DETALHE.finCodPessoa"
				sTmp = sTmp & ") "
				' EMPRESA_DESCRITOR must be in the chain before LOTACAO and the rubric joins,
				' because their ON clauses read its dcrCodEmp columns.
				sTmp = sTmp & "INNER JOIN FILIAL ON FICHAFINANC_HEADER.fihCodEmpresa = FILIAL.filCodEmpresa"
				sTmp = sTmp & " AND FICHAFINANC_HEADER.fihNroFilial = FILIAL.filNroFilial"
				sTmp = sTmp & ") "
				sTmp = sTmp & "INNER JOIN EMPRESA ON FILIAL.filCodEmpresa = EMPRESA.empCodEmpresa"
				sTmp = sTmp & ") "
				sTmp = sTmp & "INNER JOIN EMPRESA_DESCRITOR ON EMPRESA.empCodEmpresa = EMPRESA_DESCRITOR.dcrCodEmpresa"
				sTmp = sTmp & ") "
				' All the person tables are keyed on fihCodPessoa. Because these are INNER joins,
				' a record whose person has no row in any one of them is dropped.
				sTmp = sTmp & "INNER JOIN MATRICULA_EXTERNA ON FICHAFINANC_HEADER.fihCodPessoa = MATRICULA_EXTERNA.mteCodPessoa"
				sTmp = sTmp & ") "
				sTmp = sTmp & "INNER JOIN PESSOA_FIS_FUNC ON FICHAFINANC_HEADER.fihCodPessoa = PESSOA_FIS_FUNC.pffCodPessoa"
				sTmp = sTmp & ") "
				sTmp = sTmp & "INNER JOIN PESSOA_FISICA ON FICHAFINANC_HEADER.fihCodPessoa = PESSOA_FISICA.pfiCodPessoa"
				sTmp = sTmp & ") "
				sTmp = sTmp & "INNER JOIN PESSOA_FUNC ON FICHAFINANC_HEADER.fihCodPessoa = PESSOA_FUNC.pfuCodPessoa"
				sTmp = sTmp & ") "
				sTmp = sTmp & "INNER JOIN PESSOA_PESS ON FICHAFINANC_HEADER.fihCodPessoa = PESSOA_PESS.pesCodPessoa"
				sTmp = sTmp & ") "
				sTmp = sTmp & "INNER JOIN LOTACAO ON EMPRESA_DESCRITOR.dcrCodEmpLotac = LOTACAO.lotCodEmpresa"
				sTmp = sTmp & " AND FICHAFINANC_HEADER.fihCodLotacao = LOTACAO.lotCodlotacao"
				sTmp = sTmp & ") "

				' An INNER join on company, branch and lotation keeps only rows that have a
				' matching SIS_RESTRICAO_EFL_USR entry.
				If bUsaSisEFL Then
					sTmp = sTmp & "INNER JOIN SIS_RESTRICAO_EFL_USR ON FICHAFINANC_HEADER.fihCodEmpresa = SIS_RESTRICAO_EFL_USR.CodEmpresa"
					sTmp = sTmp & " AND FICHAFINANC_HEADER.fihNroFilial = SIS_RESTRICAO_EFL_USR.NroFilial"
					sTmp = sTmp & " AND FICHAFINANC_HEADER.fihCodLotacao = SIS_RESTRICAO_EFL_USR.CodLotacao"

					sTmp = sTmp & ") "
				End If

				' The LEFT join keeps rows that have no cargo. The GPRS join below is INNER and
				' drops rows without a match.
				If vFiltros(4).Visivel = True Then
					sTmp = sTmp & "LEFT JOIN CES_CARGO ON FICHAFINANC_HEADER.fihCodCargo = CES_CARGO.CodCargo"
					sTmp = sTmp & ") "
				End If

				If vFiltros(5).Visivel = True Then
					sTmp = sTmp & "INNER JOIN GPRS ON FICHAFINANC_HEADER.fihCodEmpresa = GPRS.grpCodEmpresa"
					sTmp = sTmp & " AND FICHAFINANC_HEADER.fihCodGRPS = GPRS.grpCodGRPS"
					sTmp = sTmp & ") "
				End If

				' This join reads PESSOA_FUNC, which the base chain has already added.
				If vFiltros(8).Visivel = True Then
					sTmp = sTmp & "LEFT JOIN BANCO_AGENCIA ON PESSOA_FUNC.pfuCodBancoPgto = BANCO_AGENCIA.bcoCodBancoAgencia"
					sTmp = sTmp & ") "
				End If

				If vFiltros(10).Grupo = True Then
					sTmp = sTmp & "INNER JOIN GRUPAMENTO_RUBRICA ON FICHAFINANC_DETALHE.finCodigoRubrica = GRUPAMENTO_RUBRICA.grrCodigoRubrica"
					sTmp = sTmp & " AND EMPRESA_DESCRITOR.dcrCodEmpRubrica = GRUPAMENTO_RUBRICA.grrCodEmpresa"
					sTmp = sTmp & ") "
				End If

				' CENTRO_CUSTO is joined through a column of MAPA_CUSTO, so this order is fixed.
				' Both joins are LEFT, so a lotation without a cost map stays, with null columns.
				If vFiltros(12).Visivel = True Then
					sTmp = sTmp & "LEFT JOIN MAPA_CUSTO ON LOTACAO.lotCodEmpresa = MAPA_CUSTO.mapCodEmpresa AND LOTACAO.lotCodlotacao = MAPA_CUSTO.mapCodlotacao"
					sTmp = sTmp & ") "
					sTmp = sTmp & "LEFT JOIN CENTRO_CUSTO ON MAPA_CUSTO.mapCodCentroCusto = CENTRO_CUSTO.ccuCodCentroCusto"
					sTmp = sTmp & ") "
				End If

				sSQLFROM = " FROM "

				' pFrm is late-bound. Each case writes one "(" for every join it appends after
				' sTmp. A name not listed gets sTmp unchanged.
				Select Case pFrm.Name
					Case "frmGeraBnf"

						' The PRESTADOR_VINC_BNF_GRP_RUB join below reads GRUPAMENTO_RUBRICA, so
						' the table is added here when the filter has not already added it.
						' Testing Grupo keeps it from being joined twice. Because sTmp is already
						' built, its opening is prepended to the front.
						If vFiltros(10).Grupo = False Then
							sTmp = "(" & sTmp
							sTmp = sTmp & "INNER JOIN GRUPAMENTO_RUBRICA ON FICHAFINANC_DETALHE.finCodigoRubrica = GRUPAMENTO_RUBRICA.grrCodigoRubrica"
							sTmp = sTmp & " AND EMPRESA_DESCRITOR.dcrCodEmpRubrica = GRUPAMENTO_RUBRICA.grrCodEmpresa"
							sTmp = sTmp & ") "
						End If

						' Two openings, for the two prestador joins that follow.
						sSQLFROM = sSQLFROM & "("
						sSQLFROM = sSQLFROM & "("
						sSQLFROM = sSQLFROM & sTmp

						sSQLFROM = sSQLFROM & "INNER JOIN PRESTADOR_VINC_BNF_GRP_RUB ON GRUPAMENTO_RUBRICA.grrCodEmpresa = PRESTADOR_VINC_BNF_GRP_RUB.P_EmpRubrica"
						sSQLFROM = sSQLFROM & " AND GRUPAMENTO_RUBRICA.grrCodGrupo = PRESTADOR_VINC_BNF_GRP_RUB.CodGrupo"
						sSQLFROM = sSQLFROM & " AND GRUPAMENTO_RUBRICA.grrCodSubGrupo = PRESTADOR_VINC_BNF_GRP_RUB.CodSubGrupo"
						sSQLFROM = sSQLFROM & ") "

						' Ties the prestador to the same company, branch and lotation as the
						' financial header.
						sSQLFROM = sSQLFROM & "INNER JOIN PRESTADOR_VINC_LOCAL_EFL ON "
						sSQLFROM = sSQLFROM & "PRESTADOR_VINC_LOCAL_EFL.P_EmpPrest = PRESTADOR_VINC_BNF_GRP_RUB.P_EmpPrest"
						sSQLFROM = sSQLFROM & " AND "
						sSQLFROM = sSQLFROM & "PRESTADOR_VINC_LOCAL_EFL.CodPrestador = PRESTADOR_VINC_BNF_GRP_RUB.CodPrestador"
						sSQLFROM = sSQLFROM & " AND "
						sSQLFROM = sSQLFROM & "FICHAFINANC_HEADER.fihCodEmpresa = PRESTADOR_VINC_LOCAL_EFL.CodEmpresa"
						sSQLFROM = sSQLFROM & " AND "
						sSQLFROM = sSQLFROM & "FICHAFINANC_HEADER.fihNroFilial = PRESTADOR_VINC_LOCAL_EFL.NroFilial"
						sSQLFROM = sSQLFROM & " AND "
						sSQLFROM = sSQLFROM & "FICHAFINANC_HEADER.fihCodLotacao = PRESTADOR_VINC_LOCAL_EFL.Codlotacao"
						sSQLFROM = sSQLFROM & ") "

					Case "frmDBA000416"

						' Same result as Case Else: no extra joins.
						sSQLFROM = sSQLFROM & sTmp

					Case "frmMELRENORChGrafi", "frmRALTAVELChGrafi"

						' Two openings, for RUBRICA and TIPOFOLHA. Both are matched through
						' company codes taken from EMPRESA_DESCRITOR.
						sSQLFROM = sSQLFROM & "("
						sSQLFROM = sSQLFROM & "("
						sSQLFROM = sSQLFROM & sTmp

						sSQLFROM = sSQLFROM & "INNER JOIN RUBRICA ON FICHAFINANC_DETALHE.finCodigoRubrica = RUBRICA.rubCodigoRubrica"
						sSQLFROM = sSQLFROM & " AND EMPRESA_DESCRITOR.dcrCodEmpRubrica = RUBRICA.rubCodEmpresa"
						sSQLFROM = sSQLFROM & ") "

						sSQLFROM = sSQLFROM & "INNER JOIN TIPOFOLHA ON FICHAFINANC_HEADER.fihTipoFolhaSecund = TIPOFOLHA.tflCodFolha"
						sSQLFROM = sSQLFROM & " AND EMPRESA_DESCRITOR.dcrCodEmpTpFolha = TIPOFOLHA.tflCodEmpresa"
						sSQLFROM = sSQLFROM & ") "

					Case Else

						sSQLFROM = sSQLFROM & sTmp

				End Select

			Else

				' Reached when vFiltros(9) is hidden. No financial tables are joined, so there is
				' no vFiltros(10) rubric join here. Lotation, GPRS and cargo come from the
				' person's own registry columns instead of the header.
				If vFiltros(4).Visivel = True Then
					sTmp = sTmp & "("
				End If

				If vFiltros(5).Visivel = True Then
					sTmp = sTmp & "("
				End If

				If vFiltros(8).Visivel = True Then
					sTmp = sTmp & "("
				End If

				If vFiltros(12).Visivel = True Then
					sTmp = sTmp & "("
					sTmp = sTmp & "("
				End If

				If bUsaSisEFL Then
					sTmp = sTmp & "("
				End If

				' Eight fixed openings match the eight closings of the chain through LOTACAO.
				sTmp = sTmp & "("
				sTmp = sTmp & "("
				sTmp = sTmp & "("
				sTmp = sTmp & "("
				sTmp = sTmp & "("
				sTmp = sTmp & "("
				sTmp = sTmp & "("
				sTmp = sTmp & "("
				sTmp = sTmp & "MATRICULA_EXTERNA INNER JOIN FILIAL ON MATRICULA_EXTERNA.mteNroFilial = FILIAL.filNroFilial"
				sTmp = sTmp & " AND MATRICULA_EXTERNA.mteCodEmpresa = FILIAL.filCodEmpresa"
				sTmp = sTmp & ") "
				sTmp = sTmp & "INNER JOIN EMPRESA ON FILIAL.filCodEmpresa = EMPRESA.empCodEmpresa"
				sTmp = sTmp & ") "
				sTmp = sTmp & "INNER JOIN EMPRESA_DESCRITOR ON EMPRESA.empCodEmpresa = EMPRESA_DESCRITOR.dcrCodEmpresa"
				sTmp = sTmp & ") "
				sTmp = sTmp & "INNER JOIN PESSOA_FIS_FUNC ON MATRICULA_EXTERNA.mteCodPessoa = PESSOA_FIS_FUNC.pffCodPessoa"
				sTmp = sTmp & ") "
				sTmp = sTmp & "INNER JOIN PESSOA_FISICA ON MATRICULA_EXTERNA.mteCodPessoa = PESSOA_FISICA.pfiCodPessoa"
				sTmp = sTmp & ") "
				sTmp = sTmp & "INNER JOIN PESSOA_FUNC ON MATRICULA_EXTERNA.mteCodPessoa = PESSOA_FUNC.pfuCodPessoa"
				sTmp = sTmp & ") "
				sTmp = sTmp & "INNER JOIN PESSOA_PESS ON MATRICULA_EXTERNA.mteCodPessoa = PESSOA_PESS.pesCodPessoa"
				sTmp = sTmp & ") "
				sTmp = sTmp & "INNER JOIN LOTACAO ON EMPRESA_DESCRITOR.dcrCodEmpLotac = LOTACAO.lotCodEmpresa"
				sTmp = sTmp & " AND PESSOA_FUNC.pfuCodLotacao = LOTACAO.lotCodlotacao"
				sTmp = sTmp & ") "

				' Same restriction as the financial branch, keyed on the registry company and
				' branch and on PESSOA_FUNC's lotation.
				If bUsaSisEFL Then
					sTmp = sTmp & "INNER JOIN SIS_RESTRICAO_EFL_USR ON MATRICULA_EXTERNA.mteCodEmpresa = SIS_RESTRICAO_EFL_USR.CodEmpresa"
					sTmp = sTmp & " AND MATRICULA_EXTERNA.mteNroFilial = SIS_RESTRICAO_EFL_USR.NroFilial"
					sTmp = sTmp & " AND PESSOA_FUNC.pfuCodLotacao = SIS_RESTRICAO_EFL_USR.CodLotacao"

					sTmp = sTmp & ") "
				End If

				If vFiltros(4).Visivel = True Then
					sTmp = sTmp & "LEFT JOIN CES_CARGO ON PESSOA_FIS_FUNC.pffCodCargo = CES_CARGO.CodCargo"
					sTmp = sTmp & ") "
				End If

				If vFiltros(5).Visivel = True Then
					sTmp = sTmp & "INNER JOIN GPRS ON MATRICULA_EXTERNA.mteCodEmpresa = GPRS.grpCodEmpresa AND PESSOA_FUNC.pfuCodGRPS = GPRS.grpCodGRPS"
					sTmp = sTmp & ") "
				End If

				If vFiltros(8).Visivel = True Then
					sTmp = sTmp & "LEFT JOIN BANCO_AGENCIA ON PESSOA_FUNC.pfuCodBancoPgto = BANCO_AGENCIA.bcoCodBancoAgencia"
					sTmp = sTmp & ") "
				End If

				If vFiltros(12).Visivel = True Then
					sTmp = sTmp & "LEFT JOIN MAPA_CUSTO ON  LOTACAO.lotCodEmpresa = MAPA_CUSTO.mapCodEmpresa AND LOTACAO.lotCodlotacao = MAPA_CUSTO.mapCodlotacao"
					sTmp = sTmp & ") "
					sTmp = sTmp & "LEFT JOIN CENTRO_CUSTO ON MAPA_CUSTO.mapCodCentroCusto = CENTRO_CUSTO.ccuCodCentroCusto"
					sTmp = sTmp & ") "
				End If

				sSQLFROM = " FROM "

				' Aqui precisa ser assim pra bater com a ordem dos Filtros de Fatores no grid
				Select Case pFrm.Name

					' Openings are counted as 4 for SINDICATO, RGL_HORARIO, RGL_GRUPO_HORARIO and
					' TIPO_PESSOA, plus 1 when vFiltros(15) is visible, plus 4 for the dependent
					' joins. Example: f77ExpDependentes with vFiltros(15) visible gives 9 openings
					' and 9 closings.
					Case "f77ExpColaboradores", "f77ExpDependentes"
						If pFrm.Name = "f77ExpDependentes" Then
							sSQLFROM = sSQLFROM & "("
							sSQLFROM = sSQLFROM & "("
							sSQLFROM = sSQLFROM & "("
							sSQLFROM = sSQLFROM & "("
						End If
						If vFiltros(15).Visivel = True Then
							sSQLFROM = sSQLFROM & "("
						End If
						sSQLFROM = sSQLFROM & "("
						sSQLFROM = sSQLFROM & "("
						sSQLFROM = sSQLFROM & "("
						sSQLFROM = sSQLFROM & "("
						sSQLFROM = sSQLFROM & sTmp
						If vFiltros(15).Visivel = True Then
							sSQLFROM = sSQLFROM & "LEFT JOIN PROJETO_TIME ON PESSOA_FUNC.pfuCodTime = PROJETO_TIME.CodTime"
							sSQLFROM = sSQLFROM & ") "
						End If
						' RGL_GRUPO_HORARIO is joined through RGL_HORARIO, so the order is fixed.
						' The LEFT joins keep persons who have no union or schedule, while
						' TIPO_PESSOA is INNER.
						sSQLFROM = sSQLFROM & "LEFT JOIN SINDICATO ON PESSOA_FIS_FUNC.pffCodSindicato = SINDICATO.sinCodSindicato"
						sSQLFROM = sSQLFROM & ") "
						sSQLFROM = sSQLFROM & "LEFT JOIN RGL_HORARIO ON PESSOA_FIS_FUNC.pffCodHorario = RGL_HORARIO.CodHorario"
						sSQLFROM = sSQLFROM & ") "
						sSQLFROM = sSQLFROM & "LEFT JOIN RGL_GRUPO_HORARIO ON RGL_HORARIO.CodEmpresa = RGL_GRUPO_HORARIO.CodEmpresa"
						sSQLFROM = sSQLFROM & " AND RGL_HORARIO.CodGrupo = RGL_GRUPO_HORARIO.CodGrupo"
						sSQLFROM = sSQLFROM & ") "
						sSQLFROM = sSQLFROM & "INNER JOIN TIPO_PESSOA ON PESSOA_PESS.pesTipoPessoa = TIPO_PESSOA.tppCodTipoPessoa"
						sSQLFROM = sSQLFROM & ") "
						' The INNER join to DEPENDENTE gives one row per dependent and drops
						' persons who have none. DEPENDENTE_SAL_FAMILIA is LEFT, so dependents
						' without it are kept.
						If pFrm.Name = "f77ExpDependentes" Then
							sSQLFROM = sSQLFROM & "INNER JOIN DEPENDENTE ON MATRICULA_EXTERNA.mteCodPessoa = DEPENDENTE.depCodPessoa"
							sSQLFROM = sSQLFROM & ") "
							sSQLFROM = sSQLFROM & "LEFT JOIN DEPENDENTE_SAL_FAMILIA ON DEPENDENTE.depNroDepend = DEPENDENTE_SAL_FAMILIA.dsfNroDepend"
							sSQLFROM = sSQLFROM & " AND DEPENDENTE.depCodPessoa = DEPENDENTE_SAL_FAMILIA.dsfCodPessoa"
							sSQLFROM = sSQLFROM & ") "
							sSQLFROM = sSQLFROM & "INNER JOIN TIPO_DEPEND ON DEPENDENTE.depTipoDepend = TIPO_DEPEND.tdpTipoDepend"
							sSQLFROM = sSQLFROM & ") "
							sSQLFROM = sSQLFROM & "INNER JOIN TIPBENEF ON DEPENDENTE.depTipoBeneficiario = TIPBENEF.cadCodDetAssunto"
							sSQLFROM = sSQLFROM & ") "
						End If

					Case "f77BaixadaRelatorio"

						' Select Case True runs the first case whose option value is True. This
						' first Select counts openings and the second appends joins, and the two
						' must agree: option 0 adds one join, options 1 to 4 add two. If no option
						' is True, neither adds anything and the clause is just sTmp.
						Select Case True
							Case CObj(pFrm).optRel(0).value
								'baixadas ativas
								sSQLFROM = sSQLFROM & "("
							Case CObj(pFrm).optRel(1).value, CObj(pFrm).optRel(2).value, CObj(pFrm).optRel(3).value, CObj(pFrm).optRel(4).value
								'relatório histórico
								'pessoas ativas e com rescisão pendente
								sSQLFROM = sSQLFROM & "("
								sSQLFROM = sSQLFROM & "("
						End Select

						sSQLFROM = sSQLFROM & sTmp

						Select Case True
							Case CObj(pFrm).optRel(0).value
								'baixadas ativas
								sSQLFROM = sSQLFROM & "INNER JOIN BXD_BAIXADA ON MATRICULA_EXTERNA.mteCodPessoa = BXD_BAIXADA.CodPessoa "
								sSQLFROM = sSQLFROM & ") "
							Case CObj(pFrm).optRel(1).value, CObj(pFrm).optRel(4).value
								'baixadas - pessoas ativas, e caso haja, alguma rescisão pendente
								sSQLFROM = sSQLFROM & "INNER JOIN BXD_BAIXADA ON MATRICULA_EXTERNA.mteCodPessoa = BXD_BAIXADA.CodPessoa "
								sSQLFROM = sSQLFROM & ") "
								sSQLFROM = sSQLFROM & "INNER JOIN BXD_BAIXADA_DET ON MATRICULA_EXTERNA.mteCodPessoa = BXD_BAIXADA_DET.CodPessoa "
								sSQLFROM = sSQLFROM & ") "
							' Option 2 reads BXD_HIST_BAIXADA in place of BXD_BAIXADA and keeps
							' the same detail join.
							Case CObj(pFrm).optRel(2).value
								'histórico baixadas (atual + histórico)
								'tabelas com dados de baixa - histórico baixadas (dados históricos)
								sSQLFROM = sSQLFROM & "INNER JOIN BXD_HIST_BAIXADA ON MATRICULA_EXTERNA.mteCodPessoa = BXD_HIST_BAIXADA.CodPessoa "
								sSQLFROM = sSQLFROM & ") "
								sSQLFROM = sSQLFROM & "INNER JOIN BXD_BAIXADA_DET ON MATRICULA_EXTERNA.mteCodPessoa = BXD_BAIXADA_DET.CodPessoa "
								sSQLFROM = sSQLFROM & ") "
							Case CObj(pFrm).optRel(3).value
								'Rescisões pendentes
								sSQLFROM = sSQLFROM & "INNER JOIN BXD_BAIXADA ON MATRICULA_EXTERNA.mteCodPessoa = BXD_BAIXADA.CodPessoa "
								sSQLFROM = sSQLFROM & ") "
								sSQLFROM = sSQLFROM & "INNER JOIN BXD_BAIXADA_DET ON MATRICULA_EXTERNA.mteCodPessoa = BXD_BAIXADA_DET.CodPessoa "
								sSQLFROM = sSQLFROM & ") "
						End Select

					' One opening, for HIST_AFASTAMENTO. The join is INNER, so only persons with
					' such records appear, one row per record.
					Case "f77RelSalMat"
						sSQLFROM = sSQLFROM & "("
						sSQLFROM = sSQLFROM & sTmp
						sSQLFROM = sSQLFROM & "INNER JOIN HIST_AFASTAMENTO ON MATRICULA_EXTERNA.mteCodPessoa = HIST_AFASTAMENTO.hafCodPessoa"
						sSQLFROM = sSQLFROM & ") "

					' Eight openings match the eight joins below. The last join is closed with ")"
					' and no trailing space, since it ends the clause.
					Case "f77ExpBnfColDep"

						sSQLFROM = sSQLFROM & "("
						sSQLFROM = sSQLFROM & "("
						sSQLFROM = sSQLFROM & "("
						sSQLFROM = sSQLFROM & "("
						sSQLFROM = sSQLFROM & "("
						sSQLFROM = sSQLFROM & "("
						sSQLFROM = sSQLFROM & "("
						sSQLFROM = sSQLFROM & "("
						sSQLFROM = sSQLFROM & sTmp
						' The chain runs from option to plan value (matched on type, band, plan,
						' benefit and descriptor company), then to plan, benefit and provider. All
						' are INNER joins, so an option missing any link is dropped.
						sSQLFROM = sSQLFROM & "INNER JOIN BNF_OPCAO_PESSOA ON MATRICULA_EXTERNA.mteCodPessoa = BNF_OPCAO_PESSOA.bopCodPessoa"
						sSQLFROM = sSQLFROM & ") "
						sSQLFROM = sSQLFROM & "INNER JOIN BNF_PLANO_VALOR ON BNF_OPCAO_PESSOA.bopTipoBeneficiario = BNF_PLANO_VALOR.bpvTipoBeneficiario"
						sSQLFROM = sSQLFROM & " AND BNF_OPCAO_PESSOA.bopNroFaixa = BNF_PLANO_VALOR.bpvNroFaixa"
						sSQLFROM = sSQLFROM & " AND BNF_OPCAO_PESSOA.bopCodPlano = BNF_PLANO_VALOR.bpvCodPlano"
						sSQLFROM = sSQLFROM & " AND BNF_OPCAO_PESSOA.bopCodBeneficio = BNF_PLANO_VALOR.bpvCodBeneficio"
						sSQLFROM = sSQLFROM & " AND EMPRESA_DESCRITOR.dcrCodEmpBenef = BNF_PLANO_VALOR.bpvCodEmpresa"
						sSQLFROM = sSQLFROM & ") "
						sSQLFROM = sSQLFROM & "INNER JOIN BNF_BENEFICIO_PLANO ON BNF_PLANO_VALOR.bpvCodPlano = BNF_BENEFICIO_PLANO.bnpCodPlano"
						sSQLFROM = sSQLFROM & " AND BNF_PLANO_VALOR.bpvCodBeneficio = BNF_BENEFICIO_PLANO.bnpCodBeneficio"
						sSQLFROM = sSQLFROM & " AND BNF_PLANO_VALOR.bpvCodEmpresa = BNF_BENEFICIO_PLANO.bnpCodEmpresa"
						sSQLFROM = sSQLFROM & ") "
						sSQLFROM = sSQLFROM & "INNER JOIN BENEFICIO ON BNF_BENEFICIO_PLANO.bnpCodBeneficio = BENEFICIO.bnfCodBeneficio"
						sSQLFROM = sSQLFROM & " AND BNF_BENEFICIO_PLANO.bnpCodEmpresa = BENEFICIO.bnfCodEmpresa"
						sSQLFROM = sSQLFROM & ") "
						sSQLFROM = sSQLFROM & "INNER JOIN PRESTADOR_BENEFICIO ON EMPRESA_DESCRITOR.dcrCodEmpPrest = PRESTADOR_BENEFICIO.prsCodEmpresa"
						sSQLFROM = sSQLFROM & " AND BENEFICIO.bnfCodPrestador = PRESTADOR_BENEFICIO.prsCodPrestador"
						sSQLFROM = sSQLFROM & ") "
						sSQLFROM = sSQLFROM & "INNER JOIN TIPBENEF ON BNF_OPCAO_PESSOA.bopTipoBeneficiario = TIPBENEF.cadCodDetAssunto"
						sSQLFROM = sSQLFROM & ") "
						' DEPENDENTE is a LEFT join on number and person, so options with no
						' matching dependent stay, with null dependent columns.
						sSQLFROM = sSQLFROM & "LEFT JOIN DEPENDENTE ON BNF_OPCAO_PESSOA.bopNroDependente = DEPENDENTE.depNroDepend"
						sSQLFROM = sSQLFROM & " AND BNF_OPCAO_PESSOA.bopCodPessoa = DEPENDENTE.depCodPessoa"
						sSQLFROM = sSQLFROM & ") "
						sSQLFROM = sSQLFROM & "LEFT JOIN DEPENDENTE_SAL_FAMILIA ON DEPENDENTE.depNroDepend = DEPENDENTE_SAL_FAMILIA.dsfNroDepend"
						sSQLFROM = sSQLFROM & " AND DEPENDENTE.depCodPessoa = DEPENDENTE_SAL_FAMILIA.dsfCodPessoa"
						sSQLFROM = sSQLFROM & ")"

					Case "frmArqGrcBnf"

						' Three openings. All three joins are LEFT, so every person in the chain
						' appears, with null benefit columns when there is no option.
						sSQLFROM = sSQLFROM & "("
						sSQLFROM = sSQLFROM & "("
						sSQLFROM = sSQLFROM & "("
						sSQLFROM = sSQLFROM & sTmp
						sSQLFROM = sSQLFROM & "LEFT JOIN BNF_OPCAO_PESSOA ON MATRICULA_EXTERNA.mteCodPessoa = BNF_OPCAO_PESSOA.bopCodPessoa"
						sSQLFROM = sSQLFROM & ") "
						' The plan is matched on plan and benefit codes only, without a company
						' code, unlike the joins in the f77ExpBnfColDep case.
						sSQLFROM = sSQLFROM & "LEFT JOIN BNF_BENEFICIO_PLANO ON "
						sSQLFROM = sSQLFROM & "BNF_OPCAO_PESSOA.bopCodPlano = BNF_BENEFICIO_PLANO.bnpCodPlano"
						sSQLFROM = sSQLFROM & " AND "
						sSQLFROM = sSQLFROM & "BNF_OPCAO_PESSOA.bopCodBeneficio = BNF_BENEFICIO_PLANO.bnpCodBeneficio"
						sSQLFROM = sSQLFROM & ") "

						sSQLFROM = sSQLFROM & "LEFT JOIN BENEFICIO ON "
						sSQLFROM = sSQLFROM & "BNF_BENEFICIO_PLANO.bnpCodBeneficio = BENEFICIO.bnfCodBeneficio"
						sSQLFROM = sSQLFROM & " AND "
						sSQLFROM = sSQLFROM & "BNF_BENEFICIO_PLANO.bnpCodEmpresa = BENEFICIO.bnfCodEmpresa"
						sSQLFROM = sSQLFROM & ") "

					Case "frmInterOdonto"

						' One row per dependent. A person with no dependents still appears once,
						' with null dependent columns.
						sSQLFROM = sSQLFROM & "("
						sSQLFROM = sSQLFROM & sTmp
						sSQLFROM = sSQLFROM & "LEFT JOIN DEPENDENTE ON MATRICULA_EXTERNA.mteCodPessoa = DEPENDENTE.depCodPessoa"
						sSQLFROM = sSQLFROM & ") "

					Case "f77ConsigaLinxRelatorio"

						' Seven openings match CES_CARGO, ESTCIVIL, TPLOGRAD and the four derived
						' tables below.
						sSQLFROM = sSQLFROM & "("
						sSQLFROM = sSQLFROM & "("
						sSQLFROM = sSQLFROM & "("
						sSQLFROM = sSQLFROM & "("
						sSQLFROM = sSQLFROM & "("
						sSQLFROM = sSQLFROM & "("
						sSQLFROM = sSQLFROM & "("
						sSQLFROM = sSQLFROM & sTmp
						sSQLFROM = sSQLFROM & "LEFT JOIN CES_CARGO ON EMPRESA_DESCRITOR.dcrCodEmpCargo = CES_CARGO.CodEmpresa AND PESSOA_FIS_FUNC.pffCodCargo = CES_CARGO.CodCargo"
						sSQLFROM = sSQLFROM & ") "
						sSQLFROM = sSQLFROM & "LEFT JOIN ESTCIVIL ON PESSOA_FISICA.pfiEstadoCivil = ESTCIVIL.cadCodDetAssunto"
						sSQLFROM = sSQLFROM & ") "

						sSQLFROM = sSQLFROM & "LEFT JOIN TPLOGRAD ON PESSOA_PESS.pesESEndTpLogradouro = TPLOGRAD.cadCodDetAssunto"
						sSQLFROM = sSQLFROM & ") "

						' Each value is wrapped in single quotes and joined with commas, giving
						' '15','16' in the NOT IN list. The subquery takes each person's latest
						' DataAlteracao among the other motives. The LEFT join gives null to
						' persons with no such history.
						Dim valores As New List(Of String) From {"15", "16"}

						sSQLFROM = sSQLFROM & $"LEFT JOIN (
                                      SELECT CodPessoa, MAX(DataAlteracao) DataUltimoAumento
                                      	FROM RGL_HISTORICO_SALARIAL
                                      	WHERE CodMotivo NOT IN ({ String.Join(",", valores.Select(Function(f) $"'{f}'").ToArray()) })
                                      	GROUP BY CodPessoa
                                ) DataUltimoAumento ON MATRICULA_EXTERNA.mteCodPessoa = DataUltimoAumento.CodPessoa"
						sSQLFROM = sSQLFROM & ") "

						' rubricaSalario is inserted without quotes, while tiposFolha is quoted
						' the same way as valores, giving IN ('0111','0601','0506').
						' Date.Now.AddMonths(-1) in yyyyMM form is the previous month by the local
						' clock, inserted as six digits with no quotes.
						Dim rubricaSalario As String = "999"
						Dim tiposFolha As New List(Of String) From {"0111", "0601", "0506"}
						sSQLFROM = sSQLFROM & $"LEFT JOIN (
                                      SELECT finCodPessoa, 
                                             SUM(finValorMonetario) SomaSalarioLiquidoMesAnterior
		                                   FROM FICHAFINANC_DETALHE
		                                WHERE finCodigoRubrica = {rubricaSalario} 
                                           AND finDataCompet = {Date.Now.AddMonths(-1):yyyyMM}
                                           AND finTipoFolhaSecund IN ({String.Join(",", tiposFolha.Select(Function(f) $"'{f}'").ToArray())})
		                                GROUP BY finCodPessoa
                                ) FichaSalarioLiquido ON MATRICULA_EXTERNA.mteCodPessoa = FichaSalarioLiquido.finCodPessoa"
						sSQLFROM = sSQLFROM & ") "

						' Same filters over a window that runs from six months back through the
						' previous month, both ends included, so it covers six monthly
						' competences.
						sSQLFROM = sSQLFROM & $"LEFT JOIN (
                                      SELECT finCodPessoa, 
                                             SUM(finValorMonetario) SomaSalarioLiquidoMedia
		                                   FROM FICHAFINANC_DETALHE
		                                WHERE finCodigoRubrica = {rubricaSalario} 
                                           AND (finDataCompet <= {Date.Now.AddMonths(-1):yyyyMM} AND finDataCompet >= {Date.Now.AddMonths(-6):yyyyMM})
                                           AND finTipoFolhaSecund IN ({String.Join(",", tiposFolha.Select(Function(f) $"'{f}'").ToArray())})
		                                GROUP BY finCodPessoa
                                ) FichaMediaSalarioLiquido ON MATRICULA_EXTERNA.mteCodPessoa = FichaMediaSalarioLiquido.finCodPessoa"
						sSQLFROM = sSQLFROM & ") "

						' Counts the distinct competences with this rubric in the same window. The
						' count can be under six when a person has gaps, and it pairs with the sum
						' in the previous subquery.
						sSQLFROM = sSQLFROM & $"LEFT JOIN (
                                      SELECT finCodPessoa, 
                                             COUNT(DISTINCT finDataCompet) QtdCompetenciaMedia
		                                   FROM FICHAFINANC_DETALHE
		                                WHERE finCodigoRubrica = {rubricaSalario} 
                                           AND (finDataCompet <= {Date.Now.AddMonths(-1):yyyyMM} AND finDataCompet >= {Date.Now.AddMonths(-6):yyyyMM})
                                           AND finTipoFolhaSecund IN ({String.Join(",", tiposFolha.Select(Function(f) $"'{f}'").ToArray())})
		                                GROUP BY finCodPessoa
                                ) FichaMediaQtdCompetencia ON MATRICULA_EXTERNA.mteCodPessoa = FichaMediaQtdCompetencia.finCodPessoa"
						sSQLFROM = sSQLFROM & ") "

					Case Else

						sSQLFROM = sSQLFROM & sTmp

				End Select

			End If

			' SqlFrom is the only output of this routine.
			SqlFrom = sSQLFROM
		Else
			sMontaFROMCrSql77(pFrm)
		End If

LbSair:
		Exit Sub

LbErro:
		' CR_TrataErros receives the error number, its text and the routine name. If it returns
		' Ignore, Resume Next continues at the statement after the one that failed. Any other
		' result leaves through LbSair.
		Dim ErrResultado As Short = CR77Lib.oErr.CR_TrataErros(Err().Number, ErrorToString(), 0, "sMontaFROM77 - Linha: " & Erl())
		If ErrResultado = DialogResult.Ignore Then
			Resume Next
		End If
		Resume LbSair
	End Sub

#End Region

End Module
