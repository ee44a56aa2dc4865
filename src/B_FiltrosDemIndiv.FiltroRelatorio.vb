' Builds a record-selection formula string, in {TABLE.field} syntax with bracketed IN lists, for
' one filter category chosen by pIdxDad. It first finds the pFiltros entry whose Dados matches
' pIdxDad and uses that entry's Index to address the form's lstDados and ChkHabilitado control
' arrays. The entry with Index 1 seeds the formula with a base condition, and every category
' clause is appended with a leading " AND ". Other categories therefore return a fragment that
' starts with " AND ". pFolha > 0 switches the fields to FICHAFINANC_HEADER/FICHAFINANC_DETALHE,
' while 0 uses MATRICULA_EXTERNA, PESSOA_FUNC and related tables. Module-level vFiltros and vFolha
' are read alongside the parameters.
Option Strict Off
Option Explicit On
Imports VBLibrary.VB6Methods
Imports VBLibrary.VB6ArrayMethods
Partial Module B_FiltrosDemIndiv

	''' <summary>
	''' Returns the formula as a String inside an Object, or "" when the error handler does not
	''' resume. If no matching filter is found and the category is not the payroll rubric case, the
	''' result is left unassigned.
	''' </summary>
	Public Function fMontaFiltroRelatNovo(ByRef pFrm As Object, ByRef pFiltros() As TEstruturaFiltros, ByRef pIdxDad As Short, ByRef pFolha As Short) As Object
		' ‘================================================================================
		' ‘  DEFINIÇÃO DE COMANDOS DE FILTROS PARA RELATÓRIOS DE DEMONSTRATIVO INDIVIDUAL
		' ‘--------------------------------------------------------------------------------
		' ‘  Parâmetros  :
		' ‘               pFrm       : Formulário chamador
		' ‘               pFiltros   : Vetor de definições dos filtros de emulador
		' ‘               pIdxDad    : Indice da informação a ser filtrada (tb_filtros_dem_indiv -> tbfDados)
		' ‘               pFolha     : Se = 0, o relatório a ser disparado é Demais Informações da pessoa (via trabalhista)
		' ‘                            Se = 1, o relatório a ser disparado é folha em moeda nacional (via FAD)
		' ‘                            Se = 2, o relatório a ser disparado é folha em moeda estrangeira (via FAD)
		' ‘--------------------------------------------------------------------------------
		On Error GoTo TrataErro

		' Index of the company filter (Dados = 1), used only by the Grupamento case to choose
		' between plain and company-paired clauses.
		Dim vIdxIF As Short
		Dim vCodFilial As String
		Dim vCodEmpresa As String
		Dim vCodLotacao As String
		Dim vCodCargo As String
		Dim vTipoPessoa As String
		Dim vCodBanco As String
		Dim vCodRubrica As String
		Dim vCodPessoa As String
		Dim VComandoSQL As String
		Dim vCodAgrupamento As String
		Dim vCodSituacao As String

		Dim X As Short

		Dim vIdxDad As Short
		Dim vAchou As Boolean

		'Inicializando variaveis
		vCodEmpresa = ""
		vCodFilial = ""
		vCodLotacao = ""
		vCodCargo = ""
		vCodPessoa = ""
		vTipoPessoa = ""
		vCodAgrupamento = ""
		vCodBanco = ""
		vCodSituacao = ""
		vCodRubrica = ""
		VComandoSQL = ""

		' Takes the first entry whose Dados equals pIdxDad, scanning from 1. If none matches,
		' vIdxDad stays 0 and vAchou stays False.
		For X = 1 To UBound6(pFiltros, 1)
			If pFiltros(X).Dados = pIdxDad Then
				vIdxDad = pFiltros(X).Index
				vAchou = True
				Exit For
			End If
		Next X

		' Only the filter at Index 1 writes the opening condition, so its result starts without "
		' AND " and the category clauses can attach to it.
		If pFiltros(vIdxDad).Index = 1 Then
			If pFolha > 0 Then
				' The competence value goes in unquoted and the plan-of-accounts code from
				' txtCodGrupo(2) goes in quoted.
				VComandoSQL = VComandoSQL & "{FICHAFINANC_HEADER.fihDataCompet} = " & CR77Lib.oModObj.GetTextBoxValue(pFrm.mskCompetencia)
				VComandoSQL = VComandoSQL & " AND {CONTA_ESTRUTURA.cstCodPlanoContas} = '" & pFrm.txtCodGrupo(2).Text & "'"
			Else
				' Base condition for the non-payroll report, giving later " AND " clauses
				' something to attach to.
				VComandoSQL = VComandoSQL & "{MATRICULA_EXTERNA.mteCodPessoa} > 0"
				'-----------------------------------------------------------------------------------------------------------
				'Filtrando matriculas da empresa de acordo com o cnpj logado
				If vFiltros(1).Visivel = False Then
					VComandoSQL = VComandoSQL & " AND {MATRICULA_EXTERNA.mteCodEmpresa} = '" & CR77LibLogin.HSIS.CodEmpresa & "'"
				End If
				'-----------------------------------------------------------------------------------------------------------
			End If
		End If

		' Payroll rubrics proceed even without a matching filter entry, so the fixed rubric
		' parameter in Case 10 can still be applied.
		If pIdxDad = 10 And Not vAchou And pFolha > 0 Then vAchou = True

		If vAchou Then
			Select Case pIdxDad
				Case 1
					'Empresas
					If pFiltros(vIdxDad).Visivel Then

						' A clause is added only when some, but not all, items are selected. With
						' 5 items, 0 or 5 selected adds nothing, so there is no restriction; 2
						' selected adds the clause.
						If pFrm.lstDados(vIdxDad).SelCount > 0 And pFrm.lstDados(vIdxDad).SelCount <> pFrm.lstDados(vIdxDad).ListCount Then
							VComandoSQL = VComandoSQL & " AND "
							If pFolha > 0 Then
								VComandoSQL = VComandoSQL & "{FICHAFINANC_HEADER.fihCodEmpresa} IN "
							Else
								VComandoSQL = VComandoSQL & "{MATRICULA_EXTERNA.mteCodEmpresa} IN "
							End If

							VComandoSQL = VComandoSQL & "["

							For X = 0 To pFrm.lstDados(vIdxDad).ListCount - 1
								If pFrm.lstDados(vIdxDad).Selected(X) = True Then
									' Each list entry is read as "code - description". The trimmed
									' text before the first "-" is quoted and followed by a comma,
									' so "001 - Matriz" gives "'001',".
									vCodEmpresa = vCodEmpresa & "'" & Trim(Mid(pFrm.lstDados(vIdxDad).List(X), 1, InStr(pFrm.lstDados(vIdxDad).List(X), "-", Microsoft.VisualBasic.CompareMethod.Binary) - 1)) & "',"
								End If
							Next X

							' Drops the trailing comma. The SelCount > 0 check guarantees at least
							' one code was added.
							vCodEmpresa = Left(vCodEmpresa, Len6(vCodEmpresa) - 1)

							VComandoSQL = VComandoSQL & vCodEmpresa
							VComandoSQL = VComandoSQL & "]"
						End If
					End If
				Case 2
					'Filiais
					If pFiltros(vIdxDad).Visivel Then
						If pFrm.lstDados(vIdxDad).SelCount > 0 And pFrm.lstDados(vIdxDad).SelCount <> pFrm.lstDados(vIdxDad).ListCount Then
							VComandoSQL = VComandoSQL & " AND "
							VComandoSQL = VComandoSQL & "("

							For X = 0 To pFrm.lstDados(vIdxDad).ListCount - 1
								If pFrm.lstDados(vIdxDad).Selected(X) = True Then

									' Company part of a "company - branch ..." entry, quoted as
									' text.
									vCodEmpresa = "'" & Trim(Mid(pFrm.lstDados(vIdxDad).List(X), 1, InStr(1, pFrm.lstDados(vIdxDad).List(X), "-", Microsoft.VisualBasic.CompareMethod.Binary) - 1)) & "'"

									' Branch number: the text after the "-", trimmed, with its
									' first 4 characters passed through Val so it is inserted
									' unquoted. "001 - 0002 Centro" gives "0002", then 2.
									vCodFilial = Val(Left(Trim(Mid(pFrm.lstDados(vIdxDad).List(X), InStr(1, pFrm.lstDados(vIdxDad).List(X), "-", Microsoft.VisualBasic.CompareMethod.Binary) + 1, Len6(pFrm.lstDados(vIdxDad).List(X)))), 4))

									If pFolha > 0 Then
										VComandoSQL = VComandoSQL & "({FICHAFINANC_HEADER.fihCodEmpresa} = " & vCodEmpresa & " AND {FICHAFINANC_HEADER.fihNroFilial} = " & vCodFilial & ")"
									Else
										VComandoSQL = VComandoSQL & "({MATRICULA_EXTERNA.mteCodEmpresa} = " & vCodEmpresa & " AND {MATRICULA_EXTERNA.mteNroFilial} = " & vCodFilial & ")"
									End If

									' Pairs are OR-joined. The extra " OR " left after the last
									' pair is removed by cutting 4 characters below.
									VComandoSQL = VComandoSQL & " OR "

								End If
							Next X
							VComandoSQL = Left(VComandoSQL, Len6(VComandoSQL) - 4)
							VComandoSQL = VComandoSQL & ")"
						End If
					End If
				Case 3
					'Lotação
					If pFiltros(vIdxDad).Visivel Then
						If pFrm.lstDados(vIdxDad).SelCount > 0 And pFrm.lstDados(vIdxDad).SelCount <> pFrm.lstDados(vIdxDad).ListCount Then
							VComandoSQL = VComandoSQL & " AND "

							' When P_EmpLotac is not "000", entries carry a company prefix and
							' each selection becomes a company/lotação pair. Otherwise the code is
							' simply the first 17 characters of the entry.
							If CR77Lib.P_EmpLotac <> "000" Then
								VComandoSQL = VComandoSQL & "("

								For X = 0 To pFrm.lstDados(vIdxDad).ListCount - 1
									If pFrm.lstDados(vIdxDad).Selected(X) = True Then

										vCodEmpresa = "'" & Trim(Mid(pFrm.lstDados(vIdxDad).List(X), 1, InStr(1, pFrm.lstDados(vIdxDad).List(X), "-", Microsoft.VisualBasic.CompareMethod.Binary) - 1)) & "'"
										' Lotação code is up to 17 characters after the "-",
										' trimmed and quoted.
										vCodLotacao = "'" & Trim(Mid(pFrm.lstDados(vIdxDad).List(X), InStr(1, pFrm.lstDados(vIdxDad).List(X), "-", Microsoft.VisualBasic.CompareMethod.Binary) + 1, 17)) & "'"

										If pFolha > 0 Then
											VComandoSQL = VComandoSQL & "({FICHAFINANC_HEADER.fihCodEmpresa} = " & vCodEmpresa & " AND {FICHAFINANC_HEADER.fihCodLotacao} = " & vCodLotacao & ")"
										Else
											' In non-payroll mode the company side of the pair is
											' EMPRESA_DESCRITOR.dcrCodEmpLotac, not the
											' matricula's company.
											VComandoSQL = VComandoSQL & "({EMPRESA_DESCRITOR.dcrCodEmpLotac} = " & vCodEmpresa & " AND {PESSOA_FUNC.pfuCodLotacao} = " & vCodLotacao & ")"
										End If

										VComandoSQL = VComandoSQL & " OR "
									End If
								Next X
								VComandoSQL = Left(VComandoSQL, Len6(VComandoSQL) - 4)
								VComandoSQL = VComandoSQL & ")"

							Else
								If pFolha > 0 Then
									VComandoSQL = VComandoSQL & "{FICHAFINANC_HEADER.fihCodLotacao} IN "
								Else
									VComandoSQL = VComandoSQL & "{PESSOA_FUNC.pfuCodLotacao} IN "
								End If

								VComandoSQL = VComandoSQL & "["

								For X = 0 To pFrm.lstDados(vIdxDad).ListCount - 1
									If pFrm.lstDados(vIdxDad).Selected(X) = True Then

										' Shared-table form: the first 17 characters hold the
										' lotação code, accumulated as a quoted, comma-separated
										' list.
										vCodLotacao = vCodLotacao & "'" & Trim(Mid(pFrm.lstDados(vIdxDad).List(X), 1, 17)) & "',"

									End If
								Next X

								vCodLotacao = Left(vCodLotacao, Len6(vCodLotacao) - 1)

								VComandoSQL = VComandoSQL & vCodLotacao
								VComandoSQL = VComandoSQL & "]"
							End If

						End If
					End If
				Case 4
					'Cargo
					If pFiltros(vIdxDad).Visivel Then
						If pFrm.lstDados(vIdxDad).SelCount > 0 And pFrm.lstDados(vIdxDad).SelCount <> pFrm.lstDados(vIdxDad).ListCount Then
							VComandoSQL = VComandoSQL & " AND "

							' Same company-prefixed versus shared-code choice as lotação, driven
							' by P_EmpCargo.
							If CR77Lib.P_EmpCargo <> "000" Then
								VComandoSQL = VComandoSQL & "("

								For X = 0 To pFrm.lstDados(vIdxDad).ListCount - 1
									If pFrm.lstDados(vIdxDad).Selected(X) = True Then

										vCodEmpresa = "'" & Trim(Mid(pFrm.lstDados(vIdxDad).List(X), 1, InStr(1, pFrm.lstDados(vIdxDad).List(X), "-", Microsoft.VisualBasic.CompareMethod.Binary) - 1)) & "'"
										' Cargo code is read as 8 characters starting two
										' positions after the "-", which skips the hyphen and the
										' character right after it.
										vCodCargo = "'" & Trim(Mid(pFrm.lstDados(vIdxDad).List(X), InStr(1, pFrm.lstDados(vIdxDad).List(X), "-", Microsoft.VisualBasic.CompareMethod.Binary) + 2, 8)) & "'"

										If pFolha > 0 Then
											VComandoSQL = VComandoSQL & "({FICHAFINANC_HEADER.fihCodEmpresa} = " & vCodEmpresa & " AND {FICHAFINANC_HEADER.fihCodCargo} = " & vCodCargo & ")"
										Else
											VComandoSQL = VComandoSQL & "({EMPRESA_DESCRITOR.dcrCodEmpCargo} = " & vCodEmpresa & " AND {PESSOA_FIS_FUNC.pffCodCargo} = " & vCodCargo & ")"
										End If

										VComandoSQL = VComandoSQL & " OR "
									End If
								Next X
								VComandoSQL = Left(VComandoSQL, Len6(VComandoSQL) - 4)
								VComandoSQL = VComandoSQL & ")"

							Else
								If pFolha > 0 Then
									VComandoSQL = VComandoSQL & "{FICHAFINANC_HEADER.fihCodCargo} IN "
								Else
									VComandoSQL = VComandoSQL & "{PESSOA_FIS_FUNC.pffCodCargo} IN "
								End If

								VComandoSQL = VComandoSQL & "["

								For X = 0 To pFrm.lstDados(vIdxDad).ListCount - 1
									If pFrm.lstDados(vIdxDad).Selected(X) = True Then


										' Shared-table form: the first 8 characters hold the cargo
										' code.
										vCodCargo = vCodCargo & "'" & Trim(Mid(pFrm.lstDados(vIdxDad).List(X), 1, 8)) & "',"

									End If
								Next X

								vCodCargo = Left(vCodCargo, Len6(vCodCargo) - 1)

								VComandoSQL = VComandoSQL & vCodCargo
								VComandoSQL = VComandoSQL & "]"
							End If

						End If
					End If
				Case 5
					'Grupamento
					If pFiltros(vIdxDad).Visivel Then
						If pFrm.lstDados(vIdxDad).SelCount > 0 And pFrm.lstDados(vIdxDad).SelCount <> pFrm.lstDados(vIdxDad).ListCount Then

							' Finds the company filter. If there is no match, vIdxIF stays 0.
							For X = 1 To UBound6(pFiltros, 1)
								If pFiltros(X).Dados = 1 Then
									vIdxIF = pFiltros(X).Index
									Exit For
								End If
							Next
							' With the company filter hidden, only group numbers are listed, using
							' parentheses and unquoted values. Otherwise each group is paired with
							' its company.
							If Not pFiltros(vIdxIF).Visivel Then
								VComandoSQL = VComandoSQL & " AND "
								If pFolha > 0 Then
									VComandoSQL = VComandoSQL & "{FICHAFINANC_HEADER.fihCodGRPS} IN "
								Else
									VComandoSQL = VComandoSQL & "{PESSOA_FUNC.pfuCodGRPS} IN "
								End If
								VComandoSQL = VComandoSQL & "("

								For X = 0 To pFrm.lstDados(vIdxDad).ListCount - 1
									If pFrm.lstDados(vIdxDad).Selected(X) = True Then
										' "001 - 0012 Adm" gives "0012" and then 12, appended as
										' "12,".
										vCodAgrupamento = vCodAgrupamento & Val(Left(Trim(Mid(pFrm.lstDados(vIdxDad).List(X), InStr(1, pFrm.lstDados(vIdxDad).List(X), "-", Microsoft.VisualBasic.CompareMethod.Binary) + 1, Len6(pFrm.lstDados(vIdxDad).List(X)))), 4)) & ","
									End If
								Next X
								vCodAgrupamento = Left(vCodAgrupamento, Len6(vCodAgrupamento) - 1)
								VComandoSQL = VComandoSQL & vCodAgrupamento
								VComandoSQL = VComandoSQL & ")"

							Else

								VComandoSQL = VComandoSQL & " AND "
								VComandoSQL = VComandoSQL & "("

								For X = 0 To pFrm.lstDados(vIdxDad).ListCount - 1
									If pFrm.lstDados(vIdxDad).Selected(X) = True Then

										vCodEmpresa = "'" & Trim(Mid(pFrm.lstDados(vIdxDad).List(X), 1, InStr(1, pFrm.lstDados(vIdxDad).List(X), "-", Microsoft.VisualBasic.CompareMethod.Binary) - 1)) & "'"
										' Same parsing as above, but here a single value is used
										' per pair instead of accumulating a list.
										vCodAgrupamento = Val(Left(Trim(Mid(pFrm.lstDados(vIdxDad).List(X), InStr(1, pFrm.lstDados(vIdxDad).List(X), "-", Microsoft.VisualBasic.CompareMethod.Binary) + 1, Len6(pFrm.lstDados(vIdxDad).List(X)))), 4))

										If pFolha > 0 Then
											VComandoSQL = VComandoSQL & "({FICHAFINANC_HEADER.fihCodEmpresa} = " & vCodEmpresa & " AND {FICHAFINANC_HEADER.fihCodGRPS} = " & vCodAgrupamento & ")"
										Else
											VComandoSQL = VComandoSQL & "({MATRICULA_EXTERNA.mteCodEmpresa} = " & vCodEmpresa & " AND {PESSOA_FUNC.pfuCodGRPS} = " & vCodAgrupamento & ")"
										End If

										VComandoSQL = VComandoSQL & " OR "

									End If
								Next X
								VComandoSQL = Left(VComandoSQL, Len6(VComandoSQL) - 4)
								VComandoSQL = VComandoSQL & ")"

							End If

						End If
					End If
				Case 6

					'Tipo de Pessoa
					If pFiltros(vIdxDad).Visivel Then
						If pFrm.lstDados(vIdxDad).SelCount > 0 And pFrm.lstDados(vIdxDad).SelCount <> pFrm.lstDados(vIdxDad).ListCount Then

							VComandoSQL = VComandoSQL & " AND "

							If pFolha > 0 Then
								VComandoSQL = VComandoSQL & "{FICHAFINANC_HEADER.fihTipoPessoa} IN "
							Else
								VComandoSQL = VComandoSQL & "{PESSOA_PESS.pesTipoPessoa} IN "
							End If

							VComandoSQL = VComandoSQL & "["

							For X = 0 To pFrm.lstDados(vIdxDad).ListCount - 1
								If pFrm.lstDados(vIdxDad).Selected(X) = True Then

									' Person type is the first 2 characters of the entry, trimmed
									' and quoted.
									vTipoPessoa = vTipoPessoa & "'" & Trim(Left(pFrm.lstDados(vIdxDad).List(X), 2)) & "',"

								End If
							Next X

							vTipoPessoa = Left(vTipoPessoa, Len6(vTipoPessoa) - 1)

							VComandoSQL = VComandoSQL & vTipoPessoa
							VComandoSQL = VComandoSQL & "]"
						End If
					End If
				Case 7

					'Situação
					If pFolha > 0 Then
						Exit Select
					End If
					If pFiltros(vIdxDad).Visivel Then
						If pFrm.lstDados(vIdxDad).SelCount > 0 And pFrm.lstDados(vIdxDad).SelCount <> pFrm.lstDados(vIdxDad).ListCount Then
							VComandoSQL = VComandoSQL & " AND "
							VComandoSQL = VComandoSQL & "{MATRICULA_EXTERNA.mteUltSituacao} IN "
							VComandoSQL = VComandoSQL & "["

							For X = 0 To pFrm.lstDados(vIdxDad).ListCount - 1
								If pFrm.lstDados(vIdxDad).Selected(X) = True Then
									' Selecting situation 1 also matches a blank situation. "01
									' ..." and "03 ..." give "' ','1','3'", because Val drops the
									' leading zero.
									If Val(Trim(Left(pFrm.lstDados(vIdxDad).List(X), 2))) = 1 Then
										vCodSituacao = vCodSituacao & "' ',"
									End If

									vCodSituacao = vCodSituacao & "'" & Val(Trim(Left(pFrm.lstDados(vIdxDad).List(X), 2))) & "',"

								End If
							Next X

							vCodSituacao = Left(vCodSituacao, Len6(vCodSituacao) - 1)

							VComandoSQL = VComandoSQL & vCodSituacao
							VComandoSQL = VComandoSQL & "]"
						End If
					End If

				Case 8
					'Banco
					If pFiltros(vIdxDad).Visivel Then
						If pFrm.lstDados(vIdxDad).SelCount > 0 And pFrm.lstDados(vIdxDad).SelCount <> pFrm.lstDados(vIdxDad).ListCount Then
							VComandoSQL = VComandoSQL & " AND "
							' Always filters PESSOA_FUNC, whatever the value of pFolha. The bank
							' code is the first 2 characters of the entry.
							VComandoSQL = VComandoSQL & "{PESSOA_FUNC.pfuCodBancoPgto} IN "
							VComandoSQL = VComandoSQL & "["

							For X = 0 To pFrm.lstDados(vIdxDad).ListCount - 1
								If pFrm.lstDados(vIdxDad).Selected(X) = True Then

									vCodBanco = vCodBanco & "'" & Trim(Left(pFrm.lstDados(vIdxDad).List(X), 2)) & "',"

								End If
							Next X

							vCodBanco = Left(vCodBanco, Len6(vCodBanco) - 1)

							VComandoSQL = VComandoSQL & vCodBanco
							VComandoSQL = VComandoSQL & "]"
						End If
					End If
				Case 9
					'Tipo de Folha
					If pFolha > 0 Then
						' Uses the module-level vFolha entries from index 1 rather than a list
						' box. The clause is added only when at least one entry exists.
						If UBound6(vFolha, 1) > 0 Then
							VComandoSQL = VComandoSQL & " AND "
							VComandoSQL = VComandoSQL & "("
							For X = 1 To UBound6(vFolha, 1)
								With vFolha(X)
									' Entries with TipoFolha 2 omit the vigency dates. The others
									' must also match both dates exactly, rebuilt as CDate(year,
									' month, day) from Year, Month and Day.
									If .TipoFolha <> 2 Then

										VComandoSQL = VComandoSQL & "("
										VComandoSQL = VComandoSQL & "{FICHAFINANC_HEADER.fihCodEmpresa} = '" & .CodEmpresa & "'"
										VComandoSQL = VComandoSQL & " AND "
										VComandoSQL = VComandoSQL & "{FICHAFINANC_HEADER.fihTipoFolhaSecund} = '" & .TipoFolhaSecund & "'"
										VComandoSQL = VComandoSQL & " AND "
										VComandoSQL = VComandoSQL & "{FICHAFINANC_HEADER.fihDtInicVigencia} =  CDate (" & Year(.DtInicVigencia) & "," & Month(.DtInicVigencia) & "," & DateAndTime.Day(.DtInicVigencia) & ")"
										VComandoSQL = VComandoSQL & " AND "
										VComandoSQL = VComandoSQL & "{FICHAFINANC_HEADER.fihDtFimVigencia} = CDate (" & Year(.DtFimVigencia) & "," & Month(.DtFimVigencia) & "," & DateAndTime.Day(.DtFimVigencia) & ")"
										VComandoSQL = VComandoSQL & " AND "
										' CaracFolha is inserted unquoted as a numeric value.
										VComandoSQL = VComandoSQL & "{FICHAFINANC_HEADER.fihCaracFolha} = " & .CaracFolha
										VComandoSQL = VComandoSQL & ")"
									Else
										VComandoSQL = VComandoSQL & "("
										VComandoSQL = VComandoSQL & "{FICHAFINANC_HEADER.fihCodEmpresa} = '" & .CodEmpresa & "'"
										VComandoSQL = VComandoSQL & " AND "
										VComandoSQL = VComandoSQL & "{FICHAFINANC_HEADER.fihTipoFolhaSecund} = '" & .TipoFolhaSecund & "'"
										VComandoSQL = VComandoSQL & " AND "
										VComandoSQL = VComandoSQL & "{FICHAFINANC_HEADER.fihCaracFolha} = " & .CaracFolha
										VComandoSQL = VComandoSQL & ")"
									End If
								End With
								VComandoSQL = VComandoSQL & " OR "
							Next X

							VComandoSQL = Left(VComandoSQL, Len6(VComandoSQL) - 4)
							VComandoSQL = VComandoSQL & ")"
						End If
					End If
				Case 10
					' Rubricas
					If pFolha > 0 Then
						If pFiltros(vIdxDad).Visivel Then
							' A group code above 0 in txtCodGrupo(1) replaces any list selection.
							' The "" & prefix makes empty text evaluate as 0 through Val.
							If Val("" & pFrm.txtCodGrupo(1).Text) > 0 Then

								VComandoSQL = VComandoSQL & " AND "
								VComandoSQL = VComandoSQL & "{GRUPAMENTO_RUBRICA.grrCodGrupo} = " & Val("" & pFrm.txtCodGrupo(1).Text)
							Else

								If pFrm.lstDados(vIdxDad).SelCount > 0 And pFrm.lstDados(vIdxDad).SelCount <> pFrm.lstDados(vIdxDad).ListCount Then
									VComandoSQL = VComandoSQL & " AND "
									VComandoSQL = VComandoSQL & "{FICHAFINANC_DETALHE.finCodigoRubrica} IN "
									VComandoSQL = VComandoSQL & "["

									For X = 0 To pFrm.lstDados(vIdxDad).ListCount - 1
										If pFrm.lstDados(vIdxDad).Selected(X) = True Then

											' Rubric codes come from ItemData, not from the
											' visible text, and are listed unquoted.
											vCodRubrica = vCodRubrica & Val(pFrm.lstDados(vIdxDad).ItemData(X)) & ","

										End If
									Next X

									vCodRubrica = Left(vCodRubrica, Len6(vCodRubrica) - 1)

									VComandoSQL = VComandoSQL & vCodRubrica

									VComandoSQL = VComandoSQL & "]"
								End If
							End If
						Else
							' CLOD_PARAMETRO/GCONTEUDO_PARAM/PLOCALIZACAO_PARAM/PRESULTADO_PARAM
							vAchou = CR77Lib.oFAD.CR_fGetParamGEF(0, "Cód. da Rubrica para Folha Aberto", 0, 2000, vCodRubrica)
							VComandoSQL = VComandoSQL & " AND "
							VComandoSQL = VComandoSQL & "{FICHAFINANC_DETALHE.finCodigoRubrica} = " & Val(vCodRubrica)
						End If
					End If
				Case 11
					'CodPessoa
					If pFiltros(vIdxDad).Visivel Then
						If pFrm.lstDados(vIdxDad).SelCount > 0 And pFrm.lstDados(vIdxDad).SelCount <> pFrm.lstDados(vIdxDad).ListCount Then
							VComandoSQL = VComandoSQL & " AND "
							If pFolha > 0 Then
								VComandoSQL = VComandoSQL & "{FICHAFINANC_HEADER.fihCodPessoa} IN "
							Else
								VComandoSQL = VComandoSQL & "{MATRICULA_EXTERNA.mteCodPessoa} IN "
							End If

							VComandoSQL = VComandoSQL & "["

							For X = 0 To pFrm.lstDados(vIdxDad).ListCount - 1
								If pFrm.lstDados(vIdxDad).Selected(X) = True Then
									' Person codes come from ItemData, unquoted.
									vCodPessoa = vCodPessoa & Val(pFrm.lstDados(vIdxDad).ItemData(X)) & ","
								End If
							Next X

							vCodPessoa = Left(vCodPessoa, Len6(vCodPessoa) - 1)

							VComandoSQL = VComandoSQL & vCodPessoa
							VComandoSQL = VComandoSQL & "]"
						End If
					End If

					'Situações: CR 42984
					If vFiltros(pIdxDad).Habilitado And pFrm.ChkHabilitado(vIdxDad).value = 0 Then
						VComandoSQL = VComandoSQL & " AND "
						VComandoSQL = VComandoSQL & "{MATRICULA_EXTERNA.mteUltSituacao} <> '3'"
					End If
			End Select

			' Assigned only inside the vAchou branch.
			fMontaFiltroRelatNovo = VComandoSQL
		End If

Saida:
		Exit Function
TrataErro:
		' If CR_TrataErros returns 5, execution resumes after the failing statement and the
		' formula keeps building. Any other result returns "".
		If CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString, 0, "Func: fMontaFiltroRelatNovo") = 5 Then
			Resume Next
		End If
		fMontaFiltroRelatNovo = ""
		Resume Saida
	End Function

End Module
