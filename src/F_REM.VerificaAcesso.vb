Option Strict Off
Option Explicit On

Imports CR77Lib.RDCtx
Imports ADODB
Imports RDOPDR
Imports CR77Lib.modErros
Imports CRAPI
Imports CR77Lib.modErros.RDErro
Imports VB = Microsoft.VisualBasic
Imports CR77Lib
Imports CR77Lib.modLib
Imports CR77Lib.RDOConst
Imports CR77Lib.SFF_Globais
Imports VBLibrary
Partial Module F_REM
	
	''' <summary>
	''' Reads the logged-in user's privilege for each resource and disables the main window's menus
	''' and toolbar buttons the user may not use. Returns False only when the first security search
	''' answers NRegs. Otherwise it returns True, even when statements fail along the way. The
	''' per-resource table F_Rec is erased before returning.
	''' </summary>
	Public Function F_fVerificaAcesso() As Boolean
		' These Booleans start False. That only matters if a child entry were checked before its
		' parent.
		Dim F_fExibeCadastros, F_fExibeMensalidades, F_fExibeFerias, F_fExibeLicPre, F_fExibeRescisao, F_fExibeFolha, F_fExibeOpcoes, F_fExibeRelat, F_fExibeRelatEspecif As Boolean
		' With Resume Next in the handler, any statement that raises is skipped and the next one
		' runs. A missing toolbar key or menu, or a failing privilege lookup, leaves that one item
		' untouched and does not stop the remaining checks.
		On Error GoTo ErrorHandler
		Dim oObjSeg As New CRSegMgr80.RecursoSistema
		Dim i As Short
		Dim j, m, k As Short
		Dim strVersao As String = ""
		Dim nServPackNum As Short

		' Only the NRegs path changes this result to False.
		F_fVerificaAcesso = True
		I_fExecMonitor = True
		' FOLHA and FOLCALC clear index 0, FERIAS and FERCALC index 1, RESCISAO and RSCCALC index
		' 2. If any of these ends False, the CALCULO toolbar button is disabled after the check
		' loop.
		F_FlagDlgCalc(0) = True
		F_FlagDlgCalc(1) = True
		F_FlagDlgCalc(2) = True

		' Level 0 skips every check. Nothing is disabled, all three calculation flags stay True
		' and the function returns True.
		If HSIS.UsrNivel = 0 Then

		Else
			strVersao = CR77Lib.oModObj.CR_f76GetDBVersao()

			'Verificando a Service Pack instalada.
			j = InStr(strVersao, "SP")
			' If strVersao has no "SP", j is 0 and InStr with a start of 0 raises. The handler
			' skips this line and the next, so nServPackNum stays 0 and counts as below 20 in the
			' report checks. A missing ")" after "SP" gives a negative Mid length, with the same
			' result.
			m = InStr(j, strVersao, ")")
			nServPackNum = Val(Mid(strVersao, j + 2, m - (j + 2)))

			' Entries 0 to 58 are filled, and both loops stop at 58.
			ReDim F_Rec(59)

			' Every entry starts with the user's level privilege. A resource the security service
			' does not return keeps this value in the checks below.
			For k = 0 To 58
				F_Rec(k).Privilegio = HSIS.UsrPrivilegioNivel
				' DoEvents6 lets pending window messages be processed during the loops, so other
				' event handlers can run before this function finishes.
				VB6Methods.DoEvents6()
			Next k
			VB6Methods.DoEvents6()
			' These codes must match, character for character, both the ItemID cases in the fetch
			' loop and the cases in the check loop. An entry whose code matches no case takes no
			' part in either loop.
			F_Rec(0).CodRecurso = "ALTSITCOL" '(M37) ALTERAçãO DE SITUAçãO DE COLABORADOR
			F_Rec(1).CodRecurso = "CADASTRO" '(M6) CADASTROS
			F_Rec(2).CodRecurso = "RUBRICA" '(M6) CADASTROS + Rubricas
			F_Rec(3).CodRecurso = "RUBFIXA" '(M6) CADASTROS + Rubricas Fixas
			F_Rec(4).CodRecurso = "GRUPO" '(M6) CADASTROS + Grupos
			F_Rec(5).CodRecurso = "CADFOLHA" '(M6) CADASTROS + Folha
			F_Rec(6).CodRecurso = "TABVAL" '(M7) TABELAS DE FAIXAS ANUAIS
			F_Rec(7).CodRecurso = "PAGTO" '(M11) MENSALIDADES
			F_Rec(8).CodRecurso = "SELFOLHA" '(M11) MENSALIDADES + Seleção de folhas
			F_Rec(9).CodRecurso = "MOVIMENTO" '(M11) MENSALIDADES + Lançamentos
			F_Rec(10).CodRecurso = "IMPMOVIM" '(M11) MENSALIDADES + Importação
			F_Rec(11).CodRecurso = "FERIAS" '(M12) FERIAS
			F_Rec(12).CodRecurso = "FERPARAM" '(M12) FERIAS + Parâmetros do Período
			F_Rec(13).CodRecurso = "FERPROG" '(M12) FERIAS + Programação
			F_Rec(14).CodRecurso = "FERCALC" '(M12) FERIAS + Cálculo individual
			F_Rec(15).CodRecurso = "FERRELAT" '(M12) FERIAS + Relatórios
			F_Rec(16).CodRecurso = "RESCISAO" '(M13) RESCISAO DO CONTRATO DE TRABALHO
			F_Rec(17).CodRecurso = "RSCSELEC" '(M13) RESCISÕES + Seleção de colaboradores
			F_Rec(18).CodRecurso = "RSCCALC" '(M13) RESCISÕES + Cálculo individual
			F_Rec(19).CodRecurso = "RSCRELAT" '(M13) RESCISÕES + Relatórios
			F_Rec(20).CodRecurso = "FOLHA" '(M14) CALCULO FOLHA DE PAGAMENTO
			F_Rec(21).CodRecurso = "FOLCALC" '(M14) CALCULO FOLHA DE PAGAMENTO + Cálculo individual
			F_Rec(22).CodRecurso = "FOLRELAT" '(M14) CALCULO FOLHA DE PAGAMENTO + Relatórios
			F_Rec(23).CodRecurso = "FOLCRED" '(M14) CALCULO FOLHA DE PAGAMENTO + Créditos bancários
			F_Rec(24).CodRecurso = "FOLCHQ" '(M14) CALCULO FOLHA DE PAGAMENTO + Cheques
			F_Rec(25).CodRecurso = "EXEMONIT" '(M15) EXECUÇÃO DE MONITORES
			F_Rec(26).CodRecurso = "FICHAFIN" '(M16) Fichas Financeiras
			' Empty codes match no case, so indices 27 to 29 take part in neither loop.
			F_Rec(27).CodRecurso = ""
			F_Rec(28).CodRecurso = ""
			F_Rec(29).CodRecurso = ""
			F_Rec(30).CodRecurso = "RELAT" '(M20) RELATORIOS
			F_Rec(31).CodRecurso = "RELRESUMO" '(M20) RELATORIOS + Resumo de folha por congeneres
			F_Rec(32).CodRecurso = "RELGPS" '(M20) RELATORIOS + Previdenciários
			F_Rec(33).CodRecurso = "RELIRRF" '(M20) RELATORIOS + IRRF
			F_Rec(34).CodRecurso = "RELRUBCOL" '(M20) RELATORIOS + Rubricas x Colaborador
			F_Rec(35).CodRecurso = "RELSIND" '(M20) RELATORIOS + Sindicatos
			F_Rec(36).CodRecurso = "RELFICHA" '(M20) RELATORIOS + Ficha financeira simplificada
			F_Rec(37).CodRecurso = "RELRESFIN" '(M20) RELATORIOS + Resumo financeiro
			F_Rec(38).CodRecurso = "RSGRPRUB" '(M20) RELATORIOS + Grupos de rubricas
			F_Rec(39).CodRecurso = "RELADC" '(M20) RELATORIOS + Listagem de ADC
			F_Rec(40).CodRecurso = "RELFPGRES" '(M20) RELATORIOS + Resumo de folha de pagamento (só em MENSAL)
			F_Rec(41).CodRecurso = "RELFFSIMP" '(M20) RELATORIOS + Ficha financeira simplificada
			F_Rec(42).CodRecurso = "RELCPMEN" '(M20) RELATORIOS + Comprovante mensal de rendimentos
			F_Rec(43).CodRecurso = "CTRHREXT" '(M21) OPCOES +  Controle de horas extras
			F_Rec(44).CodRecurso = "BCOHORAS" '(M21) OPCOES +  Lançamento de horas+Lançamento de benefícios e serviços
			F_Rec(45).CodRecurso = "EXPFICHA" '(M21) OPCOES +  Exportação ficha financeira
			F_Rec(46).CodRecurso = "GRAFFIN" '(M21) OPCOES +  Banco de histórico gráfico financeiro
			F_Rec(47).CodRecurso = "RELESP" '(M20) RELATORIOS + Relatórios Específicos de clientes
			F_Rec(48).CodRecurso = "OPCOES" '(M21) OPCOES
			F_Rec(49).CodRecurso = "DEMCTBL" '(M21) OPCOES + Demonstrativo contábil
			F_Rec(50).CodRecurso = "RESCOL" '(M21) OPCOES + Seleção de colaborador
			F_Rec(51).CodRecurso = "FOLRESCOL" '(M14) CALCULO FOLHA DE PAGAMENTO + Resinc.Colab.
			F_Rec(52).CodRecurso = "CTRLATIV" '(M06) CADASTROS + Controle de atividades
			F_Rec(53).CodRecurso = "CALPAGTO" '(M06) CADASTROS + Calendário de pagamento
			F_Rec(54).CodRecurso = "LICP" '(M17) Licença Prêmio
			F_Rec(55).CodRecurso = "LICPPARAM" '(M17) Licença Prêmio + Parâmetros do Período
			F_Rec(56).CodRecurso = "LICPPROG" '(M17) Licença Prêmio + Programação
			F_Rec(57).CodRecurso = "LICPCALC" '(M17) Licença Prêmio + Cálculo individual
			F_Rec(58).CodRecurso = "LICPRELAT" '(M17) Licença Prêmio + Relatórios

			With oObjSeg

				' The search is keyed by the custom ID, module number and user name held in HSIS.
				.CustomID = HSIS.CustomID
				.NroModulo = HSIS.NroModulo
				.CodUsuario = HSIS.UsrNome

				' If the first search answers NRegs, the function returns False and jumps to
				' Finaliza without disabling any menu or button.
				.BuscaRecurso(CRSegMgr80.crEnumModoBusca.crEnumModoBuscaDireto)
				If .Retorno = CRSegMgr80.crEnumRetornoBusca.crEnumRetornoBuscaNRegs Then
					F_fVerificaAcesso = False
					GoTo Finaliza
				End If

				' Any return other than OK ends the loop. An ItemID with no case is ignored. If
				' the same ItemID comes back twice, the later privilege overwrites the earlier
				' one.
				Do While .Retorno = CRSegMgr80.crEnumRetornoBusca.crEnumRetornoBuscaOK
					Select Case .ItemID

						Case "ALTSITCOL" 'Identificar recurso (M37) ALTERAçãO DE SITUAçãO DE COLABORADOR
							F_Rec(0).Privilegio = .PrivilegioIndividual
						Case "CADASTRO" 'Identificar recurso (M6) CADASTROS
							F_Rec(1).Privilegio = .PrivilegioIndividual
						Case "RUBRICA" 'Identificar recurso (M6) CADASTROS + Rubricas
							F_Rec(2).Privilegio = .PrivilegioIndividual
						Case "RUBFIXA" 'Identificar recurso (M6) CADASTROS + Rubricas Fixas
							F_Rec(3).Privilegio = .PrivilegioIndividual
						Case "GRUPO" 'Identificar recurso (M6) CADASTROS + Grupos
							F_Rec(4).Privilegio = .PrivilegioIndividual
						Case "CADFOLHA" 'Identificar recurso (M6) CADASTROS + Folha
							F_Rec(5).Privilegio = .PrivilegioIndividual
						Case "TABVAL" 'Identificar recurso (M7) TABELAS DE FAIXAS ANUAIS
							F_Rec(6).Privilegio = .PrivilegioIndividual
						Case "PAGTO" 'Identificar recurso (M11) MENSALIDADES
							F_Rec(7).Privilegio = .PrivilegioIndividual
						Case "SELFOLHA" 'Identificar recurso (M11) MENSALIDADES + Seleção de folhas
							F_Rec(8).Privilegio = .PrivilegioIndividual
						Case "MOVIMENTO" 'Identificar recurso (M11) MENSALIDADES + Lançamentos
							F_Rec(9).Privilegio = .PrivilegioIndividual
						Case "IMPMOVIM" 'Identificar recurso (M11) MENSALIDADES + Importação
							F_Rec(10).Privilegio = .PrivilegioIndividual
						Case "FERIAS" 'Identificar recurso (M12) FERIAS
							F_Rec(11).Privilegio = .PrivilegioIndividual
						Case "FERPARAM" 'Identificar recurso (M12) FERIAS + Parâmetros do Período
							F_Rec(12).Privilegio = .PrivilegioIndividual
						Case "FERPROG" 'Identificar recurso (M12) FERIAS + Programação
							F_Rec(13).Privilegio = .PrivilegioIndividual
						Case "FERCALC" 'Identificar recurso (M12) FERIAS + Cálculo individual
							F_Rec(14).Privilegio = .PrivilegioIndividual
						Case "FERRELAT" 'Identificar recurso (M12) FERIAS + Relatórios
							F_Rec(15).Privilegio = .PrivilegioIndividual
						Case "RESCISAO" 'Identificar recurso (M13) RESCISAO DO CONTRATO DE TRABALHO
							F_Rec(16).Privilegio = .PrivilegioIndividual
						Case "RSCSELEC" 'Identificar recurso (M13) RESCISÕES + Seleção de colaboradores
							F_Rec(17).Privilegio = .PrivilegioIndividual
						Case "RSCCALC" 'Identificar recurso (M13) RESCISÕES + Cálculo individual
							F_Rec(18).Privilegio = .PrivilegioIndividual
						Case "RSCRELAT" 'Identificar recurso (M13) RESCISÕES + Relatórios
							F_Rec(19).Privilegio = .PrivilegioIndividual
						Case "FOLHA" 'Identificar recurso (M14) CALCULO FOLHA DE PAGAMENTO
							F_Rec(20).Privilegio = .PrivilegioIndividual
						Case "FOLCALC" 'Identificar recurso (M14) CALCULO FOLHA DE PAGAMENTO + Cálculo individual
							F_Rec(21).Privilegio = .PrivilegioIndividual
						Case "FOLRELAT" 'Identificar recurso (M14) CALCULO FOLHA DE PAGAMENTO + Relatórios
							F_Rec(22).Privilegio = .PrivilegioIndividual
						Case "FOLCRED" 'Identificar recurso (M14) CALCULO FOLHA DE PAGAMENTO + Créditos bancários
							F_Rec(23).Privilegio = .PrivilegioIndividual
						Case "FOLCHQ" 'Identificar recurso (M14) CALCULO FOLHA DE PAGAMENTO + Cheques
							F_Rec(24).Privilegio = .PrivilegioIndividual
						Case "EXEMONIT" 'Identificar recurso (M15) EXECUÇÃO DE MONITORES
							F_Rec(25).Privilegio = .PrivilegioIndividual
						Case "FICHAFIN" 'Identificar recurso (M16) Fichas Financeiras
							F_Rec(26).Privilegio = .PrivilegioIndividual
						Case "RELAT" 'Identificar recurso (M20) RELATORIOS
							F_Rec(30).Privilegio = .PrivilegioIndividual
						Case "RELRESUMO" 'Identificar recurso (M20) RELATORIOS + Resumo de folha por congeneres
							F_Rec(31).Privilegio = .PrivilegioIndividual
						Case "RELGPS" 'Identificar recurso (M20) RELATORIOS + Previdenciários
							F_Rec(32).Privilegio = .PrivilegioIndividual
						Case "RELIRRF" 'Identificar recurso (M20) RELATORIOS + IRRF
							F_Rec(33).Privilegio = .PrivilegioIndividual
						Case "RELRUBCOL" 'Identificar recurso (M20) RELATORIOS + Rubricas x Colaborador
							F_Rec(34).Privilegio = .PrivilegioIndividual
						Case "RELSIND" 'Identificar recurso (M20) RELATORIOS + Sindicatos
							F_Rec(35).Privilegio = .PrivilegioIndividual
						Case "RELFICHA" 'Identificar recurso (M20) RELATORIOS + Ficha financeira simplificada
							F_Rec(36).Privilegio = .PrivilegioIndividual
						Case "RELRESFIN" 'Identificar recurso (M20) RELATORIOS + Resumo financeiro
							F_Rec(37).Privilegio = .PrivilegioIndividual
						Case "RSGRPRUB" 'Identificar recurso (M20) RELATORIOS + Grupos de rubrica
							F_Rec(38).Privilegio = .PrivilegioIndividual
						Case "RELADC" 'Identificar recurso (M20) RELATORIOS + Listagem de ADC
							F_Rec(39).Privilegio = .PrivilegioIndividual
						Case "RELFPGRES" 'Identificar recurso (M20) RELATORIOS + ResumoFolhacongeneres
							F_Rec(40).Privilegio = .PrivilegioIndividual
						Case "RELFFSIMP" 'Identificar recurso (M20) RELATORIOS + FichaFSimplificada
							F_Rec(41).Privilegio = .PrivilegioIndividual
						Case "RELCPMEN" 'Identificar recurso (M20) RELATORIOS + RelComprMens
							F_Rec(42).Privilegio = .PrivilegioIndividual
						Case "CTRHREXT" 'Identificar recurso (M21) OPCOES + Controle de horas extras
							F_Rec(43).Privilegio = .PrivilegioIndividual
						Case "BCOHORAS" 'Identificar recurso (M21) OPCOES + Lançamento de horas+Lançamento de benefícios e serviços
							F_Rec(44).Privilegio = .PrivilegioIndividual
						Case "EXPFICHA" 'Identificar recurso (M21) OPCOES + Exportação ficha financeira
							F_Rec(45).Privilegio = .PrivilegioIndividual
						Case "GRAFFIN" 'Identificar recurso (M21) OPCOES + Banco de histórico gráfico financeiro
							F_Rec(46).Privilegio = .PrivilegioIndividual
						Case "RELESP" 'Identificar recurso (M20) RELATORIOS + Relatórios Específicos de clientes
							F_Rec(47).Privilegio = .PrivilegioIndividual
						Case "OPCOES" 'Identificar recurso (M21) OPCOES
							F_Rec(48).Privilegio = .PrivilegioIndividual
						Case "DEMCTBL" 'Identificar recurso (M21) OPCOES
							F_Rec(49).Privilegio = .PrivilegioIndividual
						Case "RESCOL" 'Identificar recurso (M21) OPCOES + Seleção de colaborador
							F_Rec(50).Privilegio = .PrivilegioIndividual
						Case "FOLRESCOL" 'Identificar recurso (M14) CALCULO FOLHA DE PAGAMENTO + Resinc.Colab. 16/02/2011
							F_Rec(51).Privilegio = .PrivilegioIndividual
						Case "CTRLATIV" 'Identificar recurso (M06) CADASTROS + Controle de atividades
							F_Rec(52).Privilegio = .PrivilegioIndividual
						Case "CALPAGTO" 'Identificar recurso (M06) CADASTROS + Calendário de pagamento
							F_Rec(53).Privilegio = .PrivilegioIndividual
						Case "LICP" 'Identificar recurso (M17) Licença Prêmio
							F_Rec(54).Privilegio = .PrivilegioIndividual
						Case "LICPPARAM" 'Identificar recurso (M17) Licença Prêmio + Parâmetros do Período
							F_Rec(55).Privilegio = .PrivilegioIndividual
						Case "LICPPROG" 'Identificar recurso (M17) Licença Prêmio + Programação
							F_Rec(56).Privilegio = .PrivilegioIndividual
						Case "LICPCALC" 'Identificar recurso (M17) Licença Prêmio + Cálculo individual
							F_Rec(57).Privilegio = .PrivilegioIndividual
						Case "LICPRELAT" 'Identificar recurso (M17) Licença Prêmio + Relatórios
							F_Rec(58).Privilegio = .PrivilegioIndividual

					End Select
					.BuscaProximo(CRSegMgr80.crEnumModoBusca.crEnumModoBuscaDireto)
					VB6Methods.DoEvents6()
				Loop

			End With

			' This pass runs in array order, and that order matters. Each parent entry (CADASTRO,
			' PAGTO, FERIAS, RESCISAO, FOLHA, LICP, RELAT) sits at a lower index than its children
			' and sets the F_fExibe flag they read. Moving a child above its parent makes it read
			' the flag while still False. Its own check is then skipped, and its toolbar button,
			' if it has one, is disabled.
			For k = 0 To 58
				Select Case F_Rec(k).CodRecurso

					Case "ALTSITCOL" 'Identificar recurso (M37) ALTERAçãO DE SITUAçãO DE COLABORADOR
						F_Priv.AltSitCol = F_Rec(k).Privilegio
						If Not CR77Lib.CR_f76ChecaUsrPriv(F_Priv.AltSitCol, CRSegMgr80.crEnumPrivilegios.crEnumPrivLeitura, 1) Then
							CR77LibView.FMDI.mnuCadOpc_000.Enabled = False
						End If
					Case "CADASTRO" 'Identificar recurso (M6) CADASTROS
						' Denying CADASTRO disables the whole menu and all five of its toolbar
						' buttons. The child cases then skip their own checks and only disable
						' their buttons again.
						If Not CR77Lib.CR_f76ChecaUsrPriv(F_Rec(k).Privilegio, CRSegMgr80.crEnumPrivilegios.crEnumPrivLeitura, 1) Then
							CR77LibView.FMDI.mnuCadastros.Enabled = False
							CType(CR77LibView.FMDI, VB6Form).Controls6("Toolbar").Buttons("LDR").Enabled = False
							CType(CR77LibView.FMDI, VB6Form).Controls6("Toolbar").Buttons("RUBRICAS").Enabled = False
							CType(CR77LibView.FMDI, VB6Form).Controls6("Toolbar").Buttons("RUBFIXAS").Enabled = False
							CType(CR77LibView.FMDI, VB6Form).Controls6("Toolbar").Buttons("FOLHAS").Enabled = False
							CType(CR77LibView.FMDI, VB6Form).Controls6("Toolbar").Buttons("TABELAS").Enabled = False
							F_fExibeCadastros = False

						Else
							F_fExibeCadastros = True

						End If
					Case "RUBRICA" 'Identificar recurso (M6) CADASTROS + Rubricas
						' The F_Priv fields of child entries are assigned only when the parent
						' allows access. Otherwise they keep whatever value they already held.
						If F_fExibeCadastros Then
							F_Priv.CadRubr = F_Rec(k).Privilegio
							If Not CR77Lib.CR_f76ChecaUsrPriv(F_Priv.CadRubr, CRSegMgr80.crEnumPrivilegios.crEnumPrivLeitura, 1) Then
								CR77LibView.FMDI.mnuCadOpc_001.Enabled = False
								CType(CR77LibView.FMDI, VB6Form).Controls6("Toolbar").Buttons("RUBRICAS").Enabled = False
							End If
						Else
							CType(CR77LibView.FMDI, VB6Form).Controls6("Toolbar").Buttons("RUBRICAS").Enabled = False
						End If
					Case "RUBFIXA" 'Identificar recurso (M6) CADASTROS + Rubricas Fixas
						If F_fExibeCadastros Then
							F_Priv.CadRubFix = F_Rec(k).Privilegio
							If Not CR77Lib.CR_f76ChecaUsrPriv(F_Priv.CadRubFix, CRSegMgr80.crEnumPrivilegios.crEnumPrivLeitura, 1) Then
								CR77LibView.FMDI.mnuCadOpc_002.Enabled = False
								CType(CR77LibView.FMDI, VB6Form).Controls6("Toolbar").Buttons("RUBFIXAS").Enabled = False
							End If

						Else
							CType(CR77LibView.FMDI, VB6Form).Controls6("Toolbar").Buttons("RUBFIXAS").Enabled = False
						End If
					Case "GRUPO" 'Identificar recurso (M6) CADASTROS + Grupos

						' GRUPO has no toolbar button, so nothing changes here when CADASTRO is
						' denied. CTRLATIV and CALPAGTO behave the same way.
						If F_fExibeCadastros Then
							F_Priv.CadGrupos = F_Rec(k).Privilegio
							If Not CR77Lib.CR_f76ChecaUsrPriv(F_Priv.CadGrupos, CRSegMgr80.crEnumPrivilegios.crEnumPrivLeitura, 1) Then
								CR77LibView.FMDI.mnuCadOpc_004.Enabled = False
							End If
						End If

					Case "CADFOLHA" 'Identificar recurso (M6) CADASTROS + Folha
						If F_fExibeCadastros Then
							F_Priv.CadFolhas = F_Rec(k).Privilegio
							If Not CR77Lib.CR_f76ChecaUsrPriv(F_Priv.CadFolhas, CRSegMgr80.crEnumPrivilegios.crEnumPrivLeitura, 1) Then
								CR77LibView.FMDI.mnuCadOpc_006.Enabled = False
								CType(CR77LibView.FMDI, VB6Form).Controls6("Toolbar").Buttons("FOLHAS").Enabled = False
							End If
						Else
							CType(CR77LibView.FMDI, VB6Form).Controls6("Toolbar").Buttons("FOLHAS").Enabled = False
						End If
					Case "TABVAL" 'Identificar recurso (M7) TABELAS DE FAIXAS ANUAIS
						If F_fExibeCadastros Then
							F_Priv.CadTabFaixas = F_Rec(k).Privilegio
							If Not CR77Lib.CR_f76ChecaUsrPriv(F_Priv.CadTabFaixas, CRSegMgr80.crEnumPrivilegios.crEnumPrivLeitura, 1) Then
								CR77LibView.FMDI.mnuCadOpc_007.Enabled = False
								CType(CR77LibView.FMDI, VB6Form).Controls6("Toolbar").Buttons("TABELAS").Enabled = False
							End If
						Else
							CType(CR77LibView.FMDI, VB6Form).Controls6("Toolbar").Buttons("TABELAS").Enabled = False
						End If

					Case "CTRLATIV" 'Identificar recurso (M06) CADASTROS + controle de atividades

						If F_fExibeCadastros Then
							F_Priv.ControleAtividades = F_Rec(k).Privilegio
							If Not CR77Lib.CR_f76ChecaUsrPriv(F_Priv.ControleAtividades, CRSegMgr80.crEnumPrivilegios.crEnumPrivLeitura, 1) Then
								CR77LibView.FMDI.mnuCadOpc_009.Enabled = False
							End If
						End If

					Case "CALPAGTO" 'Identificar recurso (M06) CADASTROS + Calendário de pagamento
						If F_fExibeCadastros Then
							F_Priv.CalendarioPagamento = F_Rec(k).Privilegio
							If Not CR77Lib.CR_f76ChecaUsrPriv(F_Priv.CalendarioPagamento, CRSegMgr80.crEnumPrivilegios.crEnumPrivLeitura, 1) Then
								CR77LibView.FMDI.mnuCadOpc_010.Enabled = False
							End If
						End If

					Case "PAGTO" 'Identificar recurso (M11) MENSALIDADES
						' Denying PAGTO disables the menu and six toolbar buttons, including
						' CALCULO. FERIAS, RESCISAO, FOLHA, FICHAFIN, MOVIMENTO and IMPMOVIM all
						' depend on the flag set here.
						If Not CR77Lib.CR_f76ChecaUsrPriv(F_Rec(k).Privilegio, CRSegMgr80.crEnumPrivilegios.crEnumPrivLeitura, 1) Then
							CR77LibView.FMDI.mnuPagto.Enabled = False
							CType(CR77LibView.FMDI, VB6Form).Controls6("Toolbar").Buttons("SELFOLHA").Enabled = False
							CType(CR77LibView.FMDI, VB6Form).Controls6("Toolbar").Buttons("FERIAS").Enabled = False
							CType(CR77LibView.FMDI, VB6Form).Controls6("Toolbar").Buttons("RESCISAO").Enabled = False
							CType(CR77LibView.FMDI, VB6Form).Controls6("Toolbar").Buttons("CALCULO").Enabled = False
							CType(CR77LibView.FMDI, VB6Form).Controls6("Toolbar").Buttons("FICHAFIN").Enabled = False
							CType(CR77LibView.FMDI, VB6Form).Controls6("Toolbar").Buttons("LICPREMIO").Enabled = False
							F_fExibeMensalidades = False

						Else
							F_fExibeMensalidades = True

						End If
					Case "SELFOLHA" 'Identificar recurso (M11) MENSALIDADES + Seleção de folhas
						If F_fExibeMensalidades Then
							F_Priv.SelFolhas = F_Rec(k).Privilegio
							If Not CR77Lib.CR_f76ChecaUsrPriv(F_Priv.SelFolhas, CRSegMgr80.crEnumPrivilegios.crEnumPrivLeitura, 1) Then
								CR77LibView.FMDI.mnuPagOpc_000.Enabled = False
								CType(CR77LibView.FMDI, VB6Form).Controls6("Toolbar").Buttons("SELFOLHA").Enabled = False
							End If
						Else
							CType(CR77LibView.FMDI, VB6Form).Controls6("Toolbar").Buttons("SELFOLHA").Enabled = False
						End If
					Case "MOVIMENTO" 'Identificar recurso (M11) MENSALIDADES + Lançamentos
						' MOVIMENTO's toolbar button is disabled by its own denial or by a denied
						' parent.
						If F_fExibeMensalidades Then
							F_Priv.Movimento = F_Rec(k).Privilegio
							If Not CR77Lib.CR_f76ChecaUsrPriv(F_Priv.Movimento, CRSegMgr80.crEnumPrivilegios.crEnumPrivLeitura, 1) Then
								CR77LibView.FMDI.mnuPagOpc_002.Enabled = False
								CType(CR77LibView.FMDI, VB6Form).Controls6("Toolbar").Buttons("MOVIMENTO").Enabled = False
							End If
						Else
							CType(CR77LibView.FMDI, VB6Form).Controls6("Toolbar").Buttons("MOVIMENTO").Enabled = False
						End If

					Case "IMPMOVIM" 'Identificar recurso (M11) MENSALIDADES + Importação
						If F_fExibeMensalidades Then
							If Not CR77Lib.CR_f76ChecaUsrPriv(F_Rec(k).Privilegio, CRSegMgr80.crEnumPrivilegios.crEnumPrivLeitura, 1) Then
								CR77LibView.FMDI.mnuMovOpc_000.Enabled = False
								CR77LibView.FMDI.mnuMovOpc_006.Enabled = False
							End If
						End If

					Case "FERIAS" 'Identificar recurso (M12) FERIAS
						' When PAGTO is denied, this path leaves F_FlagDlgCalc(1) True. The
						' CALCULO button was already disabled in the PAGTO case.
						If F_fExibeMensalidades Then
							If Not CR77Lib.CR_f76ChecaUsrPriv(F_Rec(k).Privilegio, CRSegMgr80.crEnumPrivilegios.crEnumPrivLeitura, 1) Then
								CR77LibView.FMDI.mnuPagOpc_004.Enabled = False
								F_fExibeFerias = False
								F_FlagDlgCalc(1) = False
							Else
								F_fExibeFerias = True
							End If
						Else
							F_fExibeFerias = False
						End If

					Case "FERPARAM" 'Identificar recurso (M12) FERIAS + Parâmetros do Período
						If F_fExibeFerias Then
							F_Priv.FerParam = F_Rec(k).Privilegio
							If Not CR77Lib.CR_f76ChecaUsrPriv(F_Priv.FerParam, CRSegMgr80.crEnumPrivilegios.crEnumPrivLeitura, 1) Then
								CR77LibView.FMDI.mnuPagOpcFer_000.Enabled = False
							End If
						End If

					Case "FERPROG" 'Identificar recurso (M12) FERIAS + Programação
						If F_fExibeFerias Then
							F_Priv.FerProgr = F_Rec(k).Privilegio
							If Not CR77Lib.CR_f76ChecaUsrPriv(F_Priv.FerProgr, CRSegMgr80.crEnumPrivilegios.crEnumPrivLeitura, 1) Then
								CR77LibView.FMDI.mnuPagOpcFer_002.Enabled = False
								CType(CR77LibView.FMDI, VB6Form).Controls6("Toolbar").Buttons("FERIAS").Enabled = False
							End If
						Else
							CType(CR77LibView.FMDI, VB6Form).Controls6("Toolbar").Buttons("FERIAS").Enabled = False
						End If
					Case "FERCALC" 'Identificar recurso (M12) FERIAS + Cálculo individual
						If F_fExibeFerias Then
							' Clearing F_FlagDlgCalc(1) here disables the CALCULO toolbar button
							' after the loop, even when FERIAS itself is allowed.
							If Not CR77Lib.CR_f76ChecaUsrPriv(F_Rec(k).Privilegio, CRSegMgr80.crEnumPrivilegios.crEnumPrivLeitura, 1) Then
								CR77LibView.FMDI.mnuPagOpcFer_004.Enabled = False
								i = i + 1
								F_FlagDlgCalc(1) = False
							End If
						Else
							i = i + 1
						End If
					Case "FERRELAT" 'Identificar recurso (M12) FERIAS + Relatórios
						If F_fExibeFerias Then
							' Report items are checked against the reports privilege, not the read
							' privilege.
							If Not CR77Lib.CR_f76ChecaUsrPriv(F_Rec(k).Privilegio, CRSegMgr80.crEnumPrivilegios.crEnumPrivRelatorios, 1) Then
								CR77LibView.FMDI.mnuPagOpcFer_006.Enabled = False
								CR77LibView.FMDI.mnuPagOpcFer_007.Enabled = False
								CR77LibView.FMDI.mnuPagOpcFer_008.Enabled = False
								CR77LibView.FMDI.mnuPagOpcFer_009.Enabled = False
								CR77LibView.FMDI.mnuPagOpcFer_010.Enabled = False
								CR77LibView.FMDI.mnuPagOpcFer_011.Enabled = False
								CR77LibView.FMDI.mnuPagOpcFer_012.Enabled = False
								CR77LibView.FMDI.mnuPagOpcFer_013.Enabled = False
							End If
						End If

					Case "LICP" 'Identificar recurso (M17) Licença Prêmio
						' LICP does not depend on PAGTO, so its menu is checked even when monthly
						' payments are denied.
						If Not CR77Lib.CR_f76ChecaUsrPriv(F_Rec(k).Privilegio, CRSegMgr80.crEnumPrivilegios.crEnumPrivLeitura, 1) Then
							CR77LibView.FMDI.mnuPagOpc_007.Enabled = False
							F_fExibeLicPre = False
							F_FlagDlgCalc(3) = False
						Else
							F_fExibeLicPre = True
						End If

					Case "LICPPARAM" 'Identificar recurso (M17) Licença Prêmio + Parâmetros do Período
						If F_fExibeLicPre Then
							F_Priv.LicParam = F_Rec(k).Privilegio
							If Not CR77Lib.CR_f76ChecaUsrPriv(F_Priv.LicParam, CRSegMgr80.crEnumPrivilegios.crEnumPrivLeitura, 1) Then
								CR77LibView.FMDI.mnuPagOpcLicP_000.Enabled = False
							End If
						End If

					Case "LICPPROG" 'Identificar recurso (M17) Licença Prêmio + Programação
						If F_fExibeLicPre Then
							F_Priv.LicProgr = F_Rec(k).Privilegio
							If Not CR77Lib.CR_f76ChecaUsrPriv(F_Priv.LicProgr, CRSegMgr80.crEnumPrivilegios.crEnumPrivLeitura, 1) Then
								CR77LibView.FMDI.mnuPagOpcLicP_002.Enabled = False
								CType(CR77LibView.FMDI, VB6Form).Controls6("Toolbar").Buttons("LICPREMIO").Enabled = False
							End If
						Else
							CType(CR77LibView.FMDI, VB6Form).Controls6("Toolbar").Buttons("LICPREMIO").Enabled = False
						End If
					Case "LICPCALC" 'Identificar recurso (M17) Licença Prêmio + Cálculo individual
						If F_fExibeLicPre Then
							If Not CR77Lib.CR_f76ChecaUsrPriv(F_Rec(k).Privilegio, CRSegMgr80.crEnumPrivilegios.crEnumPrivLeitura, 1) Then
								CR77LibView.FMDI.mnuPagOpcLicP_004.Enabled = False
								i = i + 1
								F_FlagDlgCalc(3) = False
							End If
						Else
							i = i + 1
						End If

					Case "LICPRELAT" 'Identificar recurso (M17) Licença Prêmio + Relatórios
						If F_fExibeLicPre Then
							If Not CR77Lib.CR_f76ChecaUsrPriv(F_Rec(k).Privilegio, CRSegMgr80.crEnumPrivilegios.crEnumPrivRelatorios, 1) Then
								CR77LibView.FMDI.mnuPagOpcLicP_006.Enabled = False
							End If
						End If

					Case "RESCISAO" 'Identificar recurso (M13) RESCISÃO DO CONTRATO DE TRABALHO
						If F_fExibeMensalidades Then
							If Not CR77Lib.CR_f76ChecaUsrPriv(F_Rec(k).Privilegio, CRSegMgr80.crEnumPrivilegios.crEnumPrivLeitura, 1) Then
								CR77LibView.FMDI.mnuPagOpc_005.Enabled = False
								F_fExibeRescisao = False
								F_FlagDlgCalc(2) = False
							Else
								F_fExibeRescisao = True
							End If
						Else
							F_fExibeRescisao = False
						End If

					Case "RSCSELEC" 'Identificar recurso (M13) RESCISÕES + Seleção de colaboradores
						If F_fExibeRescisao Then
							F_Priv.RscSelec = F_Rec(k).Privilegio
							If Not CR77Lib.CR_f76ChecaUsrPriv(F_Priv.RscSelec, CRSegMgr80.crEnumPrivilegios.crEnumPrivLeitura, 1) Then
								CR77LibView.FMDI.mnuPagOpcRes_000.Enabled = False
								CType(CR77LibView.FMDI, VB6Form).Controls6("Toolbar").Buttons("RESCISAO").Enabled = False
							End If
						Else
							CType(CR77LibView.FMDI, VB6Form).Controls6("Toolbar").Buttons("RESCISAO").Enabled = False
						End If
					Case "RSCCALC" 'Identificar recurso (M13) RESCISÕES + Cálculo individual
						If F_fExibeRescisao Then
							If Not CR77Lib.CR_f76ChecaUsrPriv(F_Rec(k).Privilegio, CRSegMgr80.crEnumPrivilegios.crEnumPrivLeitura, 1) Then
								CR77LibView.FMDI.mnuPagOpcRes_002.Enabled = False
								i = i + 1
								F_FlagDlgCalc(2) = False
							End If
						Else
							i = i + 1
						End If

					Case "RSCRELAT" 'Identificar recurso (M13) RESCISÕES + Relatórios
						If F_fExibeRescisao Then
							If Not CR77Lib.CR_f76ChecaUsrPriv(F_Rec(k).Privilegio, CRSegMgr80.crEnumPrivilegios.crEnumPrivRelatorios, 1) Then
								CR77LibView.FMDI.mnuPagOpcRes_004.Enabled = False
								CR77LibView.FMDI.mnuPagOpcRes_005.Enabled = False
								CR77LibView.FMDI.mnuPagOpcRes_006.Enabled = False
								CR77LibView.FMDI.mnuPagOpcRes_007.Enabled = False
								CR77LibView.FMDI.mnuPagOpcRes_008.Enabled = False
								CR77LibView.FMDI.mnuPagOpcRes_009.Enabled = False
								CR77LibView.FMDI.mnuPagOpcRes_010.Enabled = False
								CR77LibView.FMDI.mnuPagOpcRes_011.Enabled = False
								CR77LibView.FMDI.mnuPagOpcRes_012.Enabled = False
							End If
						End If

					Case "FOLHA" 'Identificar recurso (M14) CALCULO FOLHA DE PAGAMENTO
						If F_fExibeMensalidades Then
							If Not CR77Lib.CR_f76ChecaUsrPriv(F_Rec(k).Privilegio, CRSegMgr80.crEnumPrivilegios.crEnumPrivLeitura, 1) Then
								CR77LibView.FMDI.mnuPagOpc_006.Enabled = False
								F_fExibeFolha = False
								F_FlagDlgCalc(0) = False
							Else
								F_fExibeFolha = True
							End If
						Else
							F_fExibeFolha = False
						End If

					Case "FOLCALC" 'Identificar recurso (M14) CALCULO FOLHA DE PAGAMENTO + Cálculo individual
						If F_fExibeFolha Then
							If Not CR77Lib.CR_f76ChecaUsrPriv(F_Rec(k).Privilegio, CRSegMgr80.crEnumPrivilegios.crEnumPrivLeitura, 1) Then
								CR77LibView.FMDI.mnuPagOpcFol_000.Enabled = False
								i = i + 1
								F_FlagDlgCalc(0) = False
							End If
						Else
							i = i + 1
						End If

					Case "FOLRELAT" 'Identificar recurso (M14) CALCULO FOLHA DE PAGAMENTO + Relatórios
						If F_fExibeFolha Then
							If Not CR77Lib.CR_f76ChecaUsrPriv(F_Rec(k).Privilegio, CRSegMgr80.crEnumPrivilegios.crEnumPrivRelatorios, 1) Then
								CR77LibView.FMDI.mnuPagOpcFol_002.Enabled = False
								CR77LibView.FMDI.mnuPagOpcFol_005.Enabled = False
								CR77LibView.FMDI.mnuPagOpcFol_006.Enabled = False
								CR77LibView.FMDI.mnuPagOpcFol_007.Enabled = False
							End If
						End If

					Case "FOLCRED" 'Identificar recurso (M14) CALCULO FOLHA DE PAGAMENTO + Créditos bancários
						If F_fExibeFolha Then
							If Not CR77Lib.CR_f76ChecaUsrPriv(F_Rec(k).Privilegio, CRSegMgr80.crEnumPrivilegios.crEnumPrivRelatorios, 1) Then
								CR77LibView.FMDI.mnuPagOpcFol_003.Enabled = False
							End If
						End If

					Case "FOLCHQ" 'Identificar recurso (M14) CALCULO FOLHA DE PAGAMENTO + Cheques
						If F_fExibeFolha Then
							If Not CR77Lib.CR_f76ChecaUsrPriv(F_Rec(k).Privilegio, CRSegMgr80.crEnumPrivilegios.crEnumPrivRelatorios, 1) Then
								CR77LibView.FMDI.mnuPagOpcFol_004.Enabled = False
							End If
						End If

					Case "EXEMONIT" 'Identificar recurso (M15) EXECUÇÃO DE MONITORES
						' Only sets I_fExecMonitor, checked against the reports privilege; no menu
						' or button changes here.
						If Not CR77Lib.CR_f76ChecaUsrPriv(F_Rec(k).Privilegio, CRSegMgr80.crEnumPrivilegios.crEnumPrivRelatorios, 1) Then
							I_fExecMonitor = False
						End If
					Case "FICHAFIN" 'Identificar recurso (M16) Ficha Financeira
						If F_fExibeMensalidades Then
							F_Priv.FichaFin = F_Rec(k).Privilegio
							If Not CR77Lib.CR_f76ChecaUsrPriv(F_Priv.FichaFin, CRSegMgr80.crEnumPrivilegios.crEnumPrivLeitura, 1) Then
								CR77LibView.FMDI.mnuPagOpcFol_009.Enabled = False
								CType(CR77LibView.FMDI, VB6Form).Controls6("Toolbar").Buttons("FICHAFIN").Enabled = False
							End If
						Else
							CType(CR77LibView.FMDI, VB6Form).Controls6("Toolbar").Buttons("FICHAFIN").Enabled = False
						End If

					Case "OPCOES" 'Identificar recurso (M21) OPCOES
						If Not CR77Lib.CR_f76ChecaUsrPriv(F_Rec(k).Privilegio, CRSegMgr80.crEnumPrivilegios.crEnumPrivLeitura, 1) Then
							CR77LibView.FMDI.mnuOpcoes.Enabled = False
							F_fExibeOpcoes = False
						Else
							F_fExibeOpcoes = True
						End If

					Case "RELAT" 'Identificar recurso (M20) RELATORIOS
						If Not CR77Lib.CR_f76ChecaUsrPriv(F_Rec(k).Privilegio, CRSegMgr80.crEnumPrivilegios.crEnumPrivLeitura, 1) Then
							CR77LibView.FMDI.mnuRelat.Enabled = False
							F_fExibeRelat = False
							F_fExibeRelatEspecif = False
						Else
							F_fExibeRelat = True
							F_fExibeRelatEspecif = True
						End If


					Case "RELRESUMO" 'Identificar recurso (M20) RELATORIOS + Resumo de folha por congeneres
						If F_fExibeRelat Then
							If Not CR77Lib.CR_f76ChecaUsrPriv(F_Rec(k).Privilegio, CRSegMgr80.crEnumPrivilegios.crEnumPrivRelatorios, 1) Then
								CR77LibView.FMDI.mnuRelatOpc_000.Enabled = False
								' Below service pack 20, this denial also disables
								' mnuRelatOpc_022, the same item RESCOL controls. Either denial is
								' enough to disable it.
								If nServPackNum < 20 Then
									CR77LibView.FMDI.mnuRelatOpc_022.Enabled = False
								End If
							End If
						End If

					Case "RELGPS" 'Identificar recurso (M20) RELATORIOS + Previdenciários
						If F_fExibeRelat Then
							If Not CR77Lib.CR_f76ChecaUsrPriv(F_Rec(k).Privilegio, CRSegMgr80.crEnumPrivilegios.crEnumPrivRelatorios, 1) Then
								CR77LibView.FMDI.mnuRelatOpc_001.Enabled = False
							End If
						End If

					Case "RELIRRF" 'Identificar recurso (M20) RELATORIOS + IRRF
						If F_fExibeRelat Then
							If Not CR77Lib.CR_f76ChecaUsrPriv(F_Rec(k).Privilegio, CRSegMgr80.crEnumPrivilegios.crEnumPrivRelatorios, 1) Then
								CR77LibView.FMDI.mnuRelatOpc_002.Enabled = False
							End If
						End If

					Case "RELRUBCOL" 'Identificar recurso (M20) RELATORIOS + Rubricas x Colaborador
						If F_fExibeRelat Then
							If Not CR77Lib.CR_f76ChecaUsrPriv(F_Rec(k).Privilegio, CRSegMgr80.crEnumPrivilegios.crEnumPrivRelatorios, 1) Then
								CR77LibView.FMDI.mnuRelatOpc_003.Enabled = False
							End If
						End If

					Case "RELSIND" 'Identificar recurso (M20) RELATORIOS + Sindicatos
						If F_fExibeRelat Then
							If Not CR77Lib.CR_f76ChecaUsrPriv(F_Rec(k).Privilegio, CRSegMgr80.crEnumPrivilegios.crEnumPrivRelatorios, 1) Then
								CR77LibView.FMDI.mnuRelatOpc_004.Enabled = False
							End If
						End If

					Case "RELFICHA" 'Identificar recurso (M20) RELATORIOS + Ficha financeira simplificada
						If F_fExibeRelat Then
							If Not CR77Lib.CR_f76ChecaUsrPriv(F_Rec(k).Privilegio, CRSegMgr80.crEnumPrivilegios.crEnumPrivRelatorios, 1) Then
								CR77LibView.FMDI.mnuRelatOpc_005.Enabled = False
							End If
						End If

					Case "RELRESFIN" 'Identificar recurso (M20) RELATORIOS + Resumo financeiro
						If F_fExibeRelat Then
							If Not CR77Lib.CR_f76ChecaUsrPriv(F_Rec(k).Privilegio, CRSegMgr80.crEnumPrivilegios.crEnumPrivRelatorios, 1) Then
								CR77LibView.FMDI.mnuRelatOpc_006.Enabled = False
							End If
						End If

					Case "RSGRPRUB" 'Identificar recurso (M20) RELATORIOS + Grupos de rubricas
						If F_fExibeRelat Then
							If Not CR77Lib.CR_f76ChecaUsrPriv(F_Rec(k).Privilegio, CRSegMgr80.crEnumPrivilegios.crEnumPrivRelatorios, 1) Then
								CR77LibView.FMDI.mnuRelatOpc_007.Enabled = False
							End If
						End If

					Case "RELADC" 'Identificar recurso (M20) RELATORIOS + Listagem de ADC
						If F_fExibeRelat Then
							If Not CR77Lib.CR_f76ChecaUsrPriv(F_Rec(k).Privilegio, CRSegMgr80.crEnumPrivilegios.crEnumPrivRelatorios, 1) Then
								CR77LibView.FMDI.mnuRelatOpc_008.Enabled = False
							End If
						End If

					Case "RELFPGRES" 'Identificar recurso (M20) RELATORIOS + Resumo de folha de pagamento (só em MENSAL)
						If F_fExibeRelat Then
							If Not CR77Lib.CR_f76ChecaUsrPriv(F_Rec(k).Privilegio, CRSegMgr80.crEnumPrivilegios.crEnumPrivRelatorios, 1) Then
								CR77LibView.FMDI.mnuRelatOpc_009.Enabled = False
								' Same rule for mnuRelatOpc_023, which FOLRESCOL also controls.
								If nServPackNum < 20 Then
									CR77LibView.FMDI.mnuRelatOpc_023.Enabled = False
								End If
							End If
						End If

					Case "RELFFSIMP" 'Identificar recurso (M20) RELATORIOS + Ficha financeira simplificada
						If F_fExibeRelat Then
							If Not CR77Lib.CR_f76ChecaUsrPriv(F_Rec(k).Privilegio, CRSegMgr80.crEnumPrivilegios.crEnumPrivRelatorios, 1) Then
								CR77LibView.FMDI.mnuRelatOpc_010.Enabled = False
							End If
						End If

					Case "RELCPMEN" 'Identificar recurso (M20) RELATORIOS + RelComprMens
						If F_fExibeRelat Then
							If Not CR77Lib.CR_f76ChecaUsrPriv(F_Rec(k).Privilegio, CRSegMgr80.crEnumPrivilegios.crEnumPrivRelatorios, 1) Then
								CR77LibView.FMDI.mnuRelatOpc_011.Enabled = False
							End If
						End If

					Case "CTRHREXT" 'Identificar recurso (M21) OPCOES + Controle de horas extras
						' Despite the OPCOES labels, this case and the next three are gated by the
						' RELAT flag and disable items under mnuRelatOpc.
						If F_fExibeRelat Then
							If Not CR77Lib.CR_f76ChecaUsrPriv(F_Rec(k).Privilegio, CRSegMgr80.crEnumPrivilegios.crEnumPrivRelatorios, 1) Then
								CR77LibView.FMDI.mnuRelatOpc_012.Enabled = False
							End If
						End If

					Case "BCOHORAS" 'Identificar recurso (M21) OPCOES + Lançamento de horas+Lançamento de benefícios e serviços
						If F_fExibeRelat Then
							If Not CR77Lib.CR_f76ChecaUsrPriv(F_Rec(k).Privilegio, CRSegMgr80.crEnumPrivilegios.crEnumPrivRelatorios, 1) Then
								CR77LibView.FMDI.mnuRelatOpc_013.Enabled = False
							End If
						End If

					Case "EXPFICHA" 'Identificar recurso (M21) OPCOES + Exportação ficha financeira
						If F_fExibeRelat Then
							If Not CR77Lib.CR_f76ChecaUsrPriv(F_Rec(k).Privilegio, CRSegMgr80.crEnumPrivilegios.crEnumPrivRelatorios, 1) Then
								CR77LibView.FMDI.mnuRelatOpc_015.Enabled = False
							End If
						End If

					Case "GRAFFIN" 'Identificar recurso (M21) OPCOES + Banco de histórico gráfico financeiro
						If F_fExibeRelat Then
							If Not CR77Lib.CR_f76ChecaUsrPriv(F_Rec(k).Privilegio, CRSegMgr80.crEnumPrivilegios.crEnumPrivRelatorios, 1) Then
								CR77LibView.FMDI.mnuRelatOpc_018.Enabled = False
							End If
						End If


					Case "DEMCTBL" 'Identificar recurso (M20) RELATORIOS + Demonstrativo CTBL 02/03/2012
						' F_fExibeRelatEspecif is set together with F_fExibeRelat in the RELAT
						' case, so DEMCTBL, RESCOL and FOLRESCOL follow the same parent.
						If F_fExibeRelatEspecif Then
							If Not CR77Lib.CR_f76ChecaUsrPriv(F_Rec(k).Privilegio, CRSegMgr80.crEnumPrivilegios.crEnumPrivRelatorios, 1) Then
								CR77LibView.FMDI.mnuRelatOpc_020.Enabled = False
							End If
						End If

					Case "RESCOL" 'Identificar recurso (M21) OPCOES + Relatório por Meses 16/02/2011
						If F_fExibeRelatEspecif Then
							If Not CR77Lib.CR_f76ChecaUsrPriv(F_Rec(k).Privilegio, CRSegMgr80.crEnumPrivilegios.crEnumPrivRelatorios, 1) Then
								CR77LibView.FMDI.mnuRelatOpc_022.Enabled = False
							End If
						End If


					Case "FOLRESCOL" 'Identificar recurso (M21) OPCOES + Relatório por Meses 16/02/2011
						If F_fExibeRelatEspecif Then
							If Not CR77Lib.CR_f76ChecaUsrPriv(F_Rec(k).Privilegio, CRSegMgr80.crEnumPrivilegios.crEnumPrivRelatorios, 1) Then
								CR77LibView.FMDI.mnuRelatOpc_023.Enabled = False
							End If
						End If
					Case "RELESP" 'Identificar recurso (M20) RELATORIOS + Relatórios Específicos de clientes
						If F_fExibeRelat Then
							If Not CR77Lib.CR_f76ChecaUsrPriv(F_Rec(k).Privilegio, CRSegMgr80.crEnumPrivilegios.crEnumPrivRelatorios, 1) Then
								CR77LibView.FMDI.mnuRelatOpc_025.Enabled = False
							End If
						End If

				End Select
				VB6Methods.DoEvents6()
			Next k

			' CALCULO stays enabled only while all three calculation flags are still True. One
			' denied calculation area is enough to disable it.
			If Not (F_FlagDlgCalc(0) And F_FlagDlgCalc(1) And F_FlagDlgCalc(2)) Then
				CType(CR77LibView.FMDI, VB6Form).Controls6("Toolbar").Buttons("CALCULO").Enabled = False
			End If

			F_fVerificaAcesso = True
		End If

Finaliza:
		oObjSeg = Nothing
		' F_Rec lives only for this call. Afterwards the privileges survive only in F_Priv,
		' I_fExecMonitor, F_FlagDlgCalc and the enabled state of the menus and buttons.
		VB6ArrayMethods.Erase6(F_Rec, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)

		Exit Function
ErrorHandler:
		' Execution continues at the statement after the one that raised.
		Resume Next

	End Function
End Module
