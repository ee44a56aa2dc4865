' Builds the rows of a termination settlement printout for one or more employees and then prints
' it as a Crystal-style report. sImprime2 checks the form's inputs, loads edit masks and subgroup
' tables, and clears this station's work rows. For each header record it reads the detail records,
' adds rubric amounts into a slot array keyed by grouping code, and writes three-column lines for
' earnings, deductions and totals. It then fills the header with totals, pensions and the
' remuneration basis. Report selection and formulas are set last, and the chosen report or reports
' are run.
Imports VBLibrary.VB6Methods
Imports VBLibrary.VB6ArrayMethods
Imports VBLibrary.VB6VariantMethods

Partial Class f77GeralRescisao

Inherits VBLibrary.VB6Form

	Private Sub sImprime2()

		Dim d_RemRes As Double
		Dim d_TempAux As Double
		Dim i As Short
		Dim i_bRet As Short
		Dim i_pos As Short
		Dim iIndAux As Short
		Dim intResOper As Short
		Dim i_pos5 As Short
		Dim v_pagto As Object = Nothing
		Dim v_dt As Object = Nothing
		Dim s_CPF As String = ""
		Dim s_motivo As String = ""
		Dim c_expressao As String = ""
		Dim s_Area As String = ""
		Dim s_Empresa As String = ""
		Dim s_Nome As String = ""
		Dim c_Cpf_Form As String = ""
		Dim c_Pis_Form As String = ""
		Dim s_Funcao As String = ""
		Dim msgErro As String = ""
		Dim c_Cei_Form As String = ""
		Dim s_FlagAtividade As String = ""
		Dim s_NomeRpt As String = ""
		Dim s_SelFormula As String = ""
		Dim t_tot As Double
		Dim t_desc As Double
		Dim t_liq As Double
		Dim iNroLinha As Short
		Dim iPagLast As Short
		Dim iLinhaLast As Short
		Dim iNroPagina As Short
		Dim C_Pensao As String = ""
		Dim i_b As Boolean
		Dim i_GrupoCalculo As Integer
		Dim j, k As Short
		Dim d_DiasFinalPA As Object = Nothing
		Dim i_ExibeRubr As Short
		Dim C_PensaoFGTS As String = ""
		Dim iMesAnt As Short
		Dim iAnoAnt As Short
		Dim i_IdxProc As Short
		Dim i_b2 As Boolean
		Dim i_ListItens As Integer
		Dim s_DescRubrica As String = ""
		Dim s_Aux As String = ""

		On Error GoTo TrataErro

		' i_IdxProc is a progress marker that is moved forward through the routine; the error
		' handler shows its last value so a failure can be placed.
		i_IdxProc = 0

		Dim TamPag As Short
		Dim t_liq2 As Double
		Dim iLinhaAtu As Short
		Dim iColAtu As Short
		Dim iColDesc As Short
		Dim iDiffNumLinha As Short
		Dim iDiffPagPri As Short
		Dim iDiffPagSec As Short
		Dim i_DiasVenc As Short
		Dim d_DiasVenc As Double

		' Both period dates must parse as dates before anything else runs; focus returns to the
		' field that failed.
		If Not IsDate6(txeDataInicio.FormattedText) Then
			i_bRet = CR77Lib.oErr.CR_Msg(22, 64, "Crítica")
			Call txeDataInicio.SetFocus()
			Exit Sub
		End If

		If Not IsDate6(txeDataFinal.FormattedText) Then
			i_bRet = CR77Lib.oErr.CR_Msg(22, 64, "Crítica")
			Call txeDataFinal.SetFocus()
			Exit Sub
		End If

		i_IdxProc = 1

		' When the second term option is chosen, a report name must be given, and the external
		' report file name is resolved from it.
		If opTermResc(1).Value Then
			If txNmRel.Text = "" Then
				i_bRet = CR77Lib.oErr.CR_Msg(24, 64, "Crítica")
				Call cmdPLst(1).SetFocus()
				Exit Sub
			End If
			s_NomeRpt = CR77Lib.oModObj.CR_f76GetNomeExtRel("TERMRESC", semdCodRelat)
		End If

		If opGrupo(1).Value Then
			If Trim(txDenomGrupo.Text) = "" Then
				i_bRet = CR77Lib.oErr.CR_Msg(24, 64, "Crítica")
				Call cmdPLst(4).SetFocus()
				Exit Sub
			End If
		End If

		i_IdxProc = 2
		v_pagto = txeDataInicio.FormattedText
		v_dt = txeDataFinal.FormattedText

		' competencia anterior
		iAnoAnt = CShort(Strings.Left(CStr(CR77Lib.PC_lCompetencia), 4))
		iMesAnt = CShort(Strings.Right(CStr(CR77Lib.PC_lCompetencia), 2))
		iMesAnt = iMesAnt - 1
		If iMesAnt < 1 Then
			iMesAnt = 12
			iAnoAnt = iAnoAnt - 1
		End If
		compet_ant = CInt(iAnoAnt & Format6(iMesAnt, "0#", 0, 0))

		' Under the first grouping option the grouping code is forced to 12; otherwise it is left
		' as it is.
		If opGrupo(0).Value Then
			wgCodGrupo = 12
		End If

		i_IdxProc = 3

		' Four edit masks are fetched (numbers 4, 5, 14 and 6); any positive return aborts with
		' its own message. Each mask text comes back in the fourth argument.
		If CR77Lib.oModObj.CR_fGetMascEdicao(4, "global", c_Cpf_Form, s_Nome) > 0 Then
			i_bRet = CR77Lib.oErr.CR_Msg(30, 16, "Crítica")
			Exit Sub
		End If
		If CR77Lib.oModObj.CR_fGetMascEdicao(5, "global", c_Pis_Form, s_Funcao) > 0 Then
			i_bRet = CR77Lib.oErr.CR_Msg(31, 16, "Crítica")
			Exit Sub
		End If
		If CR77Lib.oModObj.CR_fGetMascEdicao(14, "global", c_Cei_Form, s_FlagAtividade) > 0 Then
			i_bRet = CR77Lib.oErr.CR_Msg(34, 16, "Crítica")
			Exit Sub
		End If
		If CR77Lib.oModObj.CR_fGetMascEdicao(6, "global", c_expressao, s_motivo) > 0 Then
			i_bRet = CR77Lib.oErr.CR_Msg(30, 64, "Crítica")
			Exit Sub
		End If

		' Turns each mask into a print mask. It reads up to 30 characters and stops at the first
		' space. '@' becomes 'X', '\' is dropped and anything else is copied, so "@@@.@@@" becomes
		' "XXX.XXX". Mask 4 goes to s_Area, 5 to s_Empresa, 14 to msgErro and 6 to s_CPF, which
		' feed the filial, CEI, PIS and CPF formulas below.
		For iIndAux = 1 To 30
			Select Case Mid(s_Nome, iIndAux, 1)
				Case Is = " " : Exit For
				Case Is = "@" : s_Area = s_Area & "X"
				Case Is = "\"
				Case Else : s_Area = s_Area & Mid(s_Nome, iIndAux, 1)
			End Select
		Next
		For iIndAux = 1 To 30
			Select Case Mid(s_Funcao, iIndAux, 1)
				Case Is = " " : Exit For
				Case Is = "@" : s_Empresa = s_Empresa & "X"
				Case Is = "\"
				Case Else : s_Empresa = s_Empresa & Mid(s_Funcao, iIndAux, 1)
			End Select
		Next
		For iIndAux = 1 To 30
			Select Case Mid(s_FlagAtividade, iIndAux, 1)
				Case Is = " " : Exit For
				Case Is = "@" : msgErro = msgErro & "X"
				Case Is = "\"
				Case Else : msgErro = msgErro & Mid(s_FlagAtividade, iIndAux, 1)
			End Select
		Next
		For iIndAux = 1 To 30
			Select Case Mid(s_motivo, iIndAux, 1)
				Case Is = " " : Exit For
				Case Is = "@" : s_CPF = s_CPF & "X"
				Case Is = "\"
				Case Else : s_CPF = s_CPF & Mid(s_motivo, iIndAux, 1)
			End Select
		Next

		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
		' TamPag is the number of lines per page used by every page-break check below.
		TamPag = 19

		i_IdxProc = 4

		'
		' Carrega Todos Subgrupos que Interagem com o Termo de Rescisao.
		'

		i_IdxProc = 5
		' Loads the subgroups for the predetermined rubric group named in the options; a failed
		' load ends the print quietly.
		i_b = fCarregaSubGrupo(F_REM.F_Opcoes.TrctNroGrupoRubPreDeterP2685)

		i_IdxProc = 6
		If Not i_b Then
			Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
			Exit Sub
		End If

		i_IdxProc = 7
		sCarregaSubGrupoRubricas(F_REM.F_Opcoes.TrctNroGrupoRubPreDeterP2685)
		i_IdxProc = 8

		' Exclui is run on the header and detail objects with this station's number before any row
		' is written. The report selection later filters on the same station number.
		oTRH.NroEstacao = CR77LibLogin.HSIS.NroEstacao
		oTRH.Exclui()

		oTRD.NroEstacao = CR77LibLogin.HSIS.NroEstacao
		oTRD.Exclui()

		i_IdxProc = 11
		C_Pensao = CR77Lib.oModObj.CR_fGetParamGlobal(10)
		i_IdxProc = 12
		C_PensaoFGTS = CR77Lib.oModObj.CR_fGetParamGlobal(17)
		i_IdxProc = 13

		' A return of -1 from the filial lookup ends the routine before any header set is opened.
		intResOper = fPesqPrRmgFil(iNroFilial)

		If intResOper = -1 Then
			Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
			Exit Sub
		End If

		i_IdxProc = 14
		' Header selection: option 0 filters by filial, option 1 by filial and lotação, and option
		' 2 by a single person.
		With oTRH
			.CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
			.Competencia = CR77Lib.PC_lCompetencia
			.TpFolha = CR77Lib.PC_sTpFolha
			.DtIniVig = CR77Lib.PC_dDtIniVig
			.DtFimVig = CR77Lib.PC_dDtFimVig
			.FolhaComplem = CR77Lib.PC_iFolhaComplem
			.DataIni = v_pagto
			.DataFim = v_dt
			.IdProc = txIdProc.Text

			If optOpc(0).Value Then
				.Opc = 0
				.Filial = iNroFilial
			ElseIf optOpc(1).Value Then
				.Opc = 1
				.Filial = iNroFilial
				.Lotac = txLotac.Text
			ElseIf optOpc(2).Value Then
				.Opc = 2
				.CodPessoa = lCodPessoa
			End If

			.TipoFlCalc = CR77Lib.PC_iTipoFlCalc

			.TotalSet = True
			' MontaSet opens the header set; a nonzero Retorno means no record matched.
			.MontaSet()
			If .Retorno <> 0 Then
				MsgBox6("Nenhum colaborador foi selecionado Header!", MsgBoxStyle.Critical, "Crítica")
				Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
				Exit Sub
			End If
		End With
		i_IdxProc = 15

		Do While oTRH.Retorno = 0

			iNroPagina = 1
			iNroLinha = 0
			iLinhaLast = 0
			d_RemRes = 0
			d_TempAux = 0

			'   le os detalhes
			oTRD.CodPessoa = oTRH.CodPessoa
			oTRD.Competencia = CR77Lib.PC_lCompetencia
			oTRD.TpFolha = CR77Lib.PC_sTpFolha
			oTRD.DtIniVig = CR77Lib.PC_dDtIniVig
			oTRD.FolhaComplem = CR77Lib.PC_iFolhaComplem
			oTRD.TotalSet = True
			oTRD.MontaSet()
			If oTRD.Retorno <> 0 Then
				MsgBox6("Nenhum colaborador foi selecionado Detalhe!", MsgBoxStyle.Critical, "Crítica")
				Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
				Exit Sub
			End If

			' esvazia o array das rub impressas

			For i = 0 To UBound6(vtRubGrv, 1)
				With vtRubGrv(i)
					.CodRubrica = 0
					.TipoRub = ""
					.DenomRub = ""
					.Refer = 0
					.Valor = 0
					.CmpTexto1 = ""
					.CmpInt1 = 0
					.CmpInt2 = 0
					.ReferAux = 0
					.ValorAux = 0
					.TipoReferencia = ""
					.TipoReferenciaAux = ""
				End With
			Next

			i_IdxProc = 16

			' Detail records whose vinculação is TOTPROV, TOTDESC, LIQUIDO, MAIORREM or REMCAGED
			' set the matching running value. Only MAIORREM and REMCAGED are used later as given;
			' the three totals are rebuilt from the printed columns.
			Do While oTRD.Retorno = 0
				If UCase(oTRD.Vinculacao) = "TOTPROV" Then
					t_tot = oTRD.ValorMonetario
				ElseIf UCase(oTRD.Vinculacao) = "TOTDESC" Then
					t_desc = oTRD.ValorMonetario
				ElseIf UCase(oTRD.Vinculacao) = "LIQUIDO" Then
					t_liq = oTRD.ValorMonetario
				ElseIf UCase(oTRD.Vinculacao) = "MAIORREM" Then
					d_RemRes = oTRD.ValorMonetario
				ElseIf UCase(oTRD.Vinculacao) = "REMCAGED" Then
					d_TempAux = oTRD.ValorMonetario
				End If

				i_IdxProc = 17

				' Only earning (P) and deduction (D) records are placed into slots.
				If oTRD.Tipo = "P" Or oTRD.Tipo = "D" Then

					i_IdxProc = 21

					'
					' Verifica se a Rubrica Esta Amarrada a Um SubGrupo.
					'

					If vtRubricaSubGrupo(oTRD.CodigoRubrica) = 0 Then
						If UCase(oTRD.Vinculacao) <> "COBERTURA" Then
							MsgBox6("A rubrica " & oTRD.CodigoRubrica & " não está vinculada a nenhum subgrupo", MsgBoxStyle.Critical, "Crítica")
							Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
							Exit Sub
						Else
							GoTo Next_oTRD
						End If
					End If

					' A grouping code of "9999" excludes the rubric from the printout; a
					' non-numeric code stops the print.
					If vtSubGrupoRubr(vtRubricaSubGrupo(oTRD.CodigoRubrica), oTRD.CodigoRubrica).CodGrupamento = "9999" Then
						GoTo Next_oTRD
					End If

					i_IdxProc = 22
					If Not IsNumeric6(vtSubGrupoRubr(vtRubricaSubGrupo(oTRD.CodigoRubrica), oTRD.CodigoRubrica).CodGrupamento) Then
						MsgBox6("O código de agrupamento do subgrupo " & vtRubricaSubGrupo(oTRD.CodigoRubrica) & " é inválido (" & vtSubGrupoRubr(vtRubricaSubGrupo(oTRD.CodigoRubrica), oTRD.CodigoRubrica).CodGrupamento & ")", MsgBoxStyle.Critical, "Crítica")
						Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
						Exit Sub
					End If
					i_GrupoCalculo = CInt(vtSubGrupoRubr(vtRubricaSubGrupo(oTRD.CodigoRubrica), oTRD.CodigoRubrica).CodGrupamento)

					i_IdxProc = 23
					' The slot index is the grouping code's absolute value scaled up to four
					' digits. Below 100 it is multiplied by 100, below 1000 by 10, and otherwise
					' used as is. So 50 maps to 5000, 641 to 6410 and 1141 stays 1141.
					i_ExibeRubr = Abs6(i_GrupoCalculo)

					i_IdxProc = 24
					If i_ExibeRubr < 100 Then
						i_ExibeRubr = i_ExibeRubr * 100
					ElseIf i_ExibeRubr < 1000 Then
						i_ExibeRubr = i_ExibeRubr * 10
					End If

					i_IdxProc = 25
					' se o grupoCalculo é negativo é uma rubrica de desconto
					If i_GrupoCalculo < 0 Then
						i_IdxProc = 26
						With vtRubGrv(i_ExibeRubr)
							i_IdxProc = 27
							.CodRubrica = Abs6(i_GrupoCalculo)
							If .DenomRub = "" Then
								.DenomRub = vtSubGrupo(vtRubricaSubGrupo(oTRD.CodigoRubrica)).Denom
							End If
							.Refer = Format6(.Refer - oTRD.ValorReferencia, "#,##0.00", 0, 0)
							.Valor = Format6(.Valor - oTRD.ValorMonetario, "#,##0.00", 0, 0)
							.ReferAux = .ReferAux + oTRD.ValorReferencia
							.ValorAux = .ValorAux + oTRD.ValorMonetario
							i_IdxProc = 28
							' The reference type of the subtracted rubric is kept, so the saldo de
							' salário text can tell whether the deduction was in hours.
							.TipoReferenciaAux = oTRD.TipoReferencia
						End With
					Else
						i_IdxProc = 29
						' A positive grouping code adds into the slot. It sets the slot's type and
						' denomination from the latest rubric, so several rubrics sharing a code
						' print as one line.
						With vtRubGrv(i_ExibeRubr)
							i_IdxProc = 30
							.CodRubrica = Abs6(i_GrupoCalculo)
							.DenomRub = vtSubGrupo(vtRubricaSubGrupo(oTRD.CodigoRubrica)).Denom
							.TipoRub = oTRD.Tipo
							.TipoReferencia = oTRD.TipoReferencia
							.Refer = .Refer + oTRD.ValorReferencia
							.Valor = .Valor + oTRD.ValorMonetario
							i_IdxProc = 31
						End With
					End If

				End If

Next_oTRD:
				oTRD.LeProximo()
			Loop
			' Key fields for the output rows. From here on oTRD is used as a writer for the
			' printout lines, not as a reader.
			oTRD.NroEstacao = CR77LibLogin.HSIS.NroEstacao
			oTRD.CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
			oTRD.CodPessoa = oTRH.CodPessoa

			j = 0

			i_IdxProc = 32
			t_tot = 0

			' imprime dos registros lidos
			For i = 1 To UBound6(vtRubGrv, 1)

				i_IdxProc = 33

				If vtRubGrv(i).TipoRub = "P" Then

					oTRD.TituloQuadro = "1P"
					s_DescRubrica = ""
					' The saldo de salário text shows days and absences. Days are the reference
					' divided by HorasDia when the reference is in hours; with no HorasDia or no
					' reference, blanks are shown.
					If vtRubGrv(i).CodRubrica = 50 Then
						s_DescRubrica = "Saldo de Salário "

						s_Aux = ""
						If (oTRH.HorasDia <> 0) And (vtRubGrv(i).Refer <> 0) Then
							If UCase(vtRubGrv(i).TipoReferencia) = "HS" Then
								s_Aux = Format6(vtRubGrv(i).Refer / oTRH.HorasDia, "#,##0.00", 0, 0)
							Else
								' When the net reference is in days but the deducted part was in
								' hours, the hours are added back and converted to days, and those
								' days are subtracted instead. Example: 30 days minus 16 hours
								' gives Refer 14. Adding ReferAux 16 gives 30, and 16/8 hours a
								' day is 2.00, so Refer becomes 28.
								If UCase(vtRubGrv(i).TipoReferenciaAux) = "HS" Then
									vtRubGrv(i).Refer = vtRubGrv(i).Refer + vtRubGrv(i).ReferAux
									s_Aux = Format6(vtRubGrv(i).ReferAux / oTRH.HorasDia, "#,##0.00", 0, 0)
									vtRubGrv(i).Refer = vtRubGrv(i).Refer - CDbl(s_Aux)
								End If
								s_Aux = Format6(vtRubGrv(i).Refer, "#,##0.00", 0, 0)
							End If
							s_Aux = fExtraiValor(s_Aux)
							s_DescRubrica = s_DescRubrica & s_Aux & "/dias"
						Else
							s_DescRubrica = s_DescRubrica & s_Aux & "___/dias"
						End If

						s_DescRubrica = s_DescRubrica & "   (líquido de "

						'
						'   retira o campo com as faltas e DSR.
						'
						If vtRubGrv(i).ValorAux <> 0 Then
							If UCase(vtRubGrv(i).TipoReferenciaAux) = "HS" And oTRH.HorasDia <> 0 Then
								s_Aux = Format6(vtRubGrv(i).ReferAux / oTRH.HorasDia, "#,##0.00", 0, 0)
							Else
								s_Aux = Format6(vtRubGrv(i).ReferAux, "#,##0.00", 0, 0)
							End If
							s_Aux = fExtraiValor(s_Aux)
							s_DescRubrica = s_DescRubrica & s_Aux & "/faltas"
						Else
							s_DescRubrica = s_DescRubrica & "___/faltas"
						End If
						s_DescRubrica = s_DescRubrica & " e DSR)"
					ElseIf vtRubGrv(i).CodRubrica = 63 Then
						s_DescRubrica = "13º Salário Proporcional "
						If vtRubGrv(i).Refer <> 0 Then
							s_Aux = Format6(vtRubGrv(i).Refer, "#,##0.00", 0, 0)
							s_Aux = fExtraiValor(s_Aux)
							s_DescRubrica = s_DescRubrica & s_Aux & "/12 avos"
						End If
					ElseIf vtRubGrv(i).CodRubrica = 641 Then
						s_DescRubrica = "13º Salário Exercício   " & Year(CR77Lib.PC_dDtIniVigOrig) & " "
						If vtRubGrv(i).Refer <> 0 Then
							s_Aux = Format6(vtRubGrv(i).Refer, "#,##0.00", 0, 0)
							s_Aux = fExtraiValor(s_Aux)
							s_DescRubrica = s_DescRubrica & s_Aux & "/12 avos"
						End If
					ElseIf vtRubGrv(i).CodRubrica = 65 Then
						s_DescRubrica = "Férias Proporcionais "
						If vtRubGrv(i).Refer <> 0 Then
							If InStr(vtRubGrv(i).DenomRub, "aaa") > 0 Then
								s_Aux = Format6(vtRubGrv(i).Refer, "##0.00", 0, 0)
							Else
								s_Aux = Format6(oTRH.AvosFeriasProp, "##0.00", 0, 0)
							End If
							s_Aux = fExtraiValor(s_Aux)
							s_DescRubrica = s_DescRubrica & s_Aux & "/12 avos"
						End If
					ElseIf vtRubGrv(i).CodRubrica = 661 Then
						s_DescRubrica = "Férias Venc. Per. Aquis. "

						' The acquisition period ends one day before the start plus n years. n is
						' 1 when the reference is 30 or less, and otherwise Refer/30 rounded up:
						' 45 gives 1.5, so 2 years, and 60 gives exactly 2.
						If (oTRH.AvosFeriasVenc <> 0) And IsDate6(oTRH.DtInicPerAquisitivo) Then
							If vtRubGrv(i).Refer <= 30 Then
								d_DiasFinalPA = DateAdd6("yyyy", 1, oTRH.DtInicPerAquisitivo)
							Else
								d_DiasVenc = vtRubGrv(i).Refer / 30
								i_DiasVenc = CShort(Fix(vtRubGrv(i).Refer / 30))
								If d_DiasVenc > i_DiasVenc Then
									d_DiasFinalPA = DateAdd6("yyyy", 1 + i_DiasVenc, oTRH.DtInicPerAquisitivo)
								Else
									d_DiasFinalPA = DateAdd6("yyyy", i_DiasVenc, oTRH.DtInicPerAquisitivo)
								End If
							End If

							d_DiasFinalPA = DateAdd6("d", -1, d_DiasFinalPA)

							s_DescRubrica = s_DescRubrica & oTRH.DtInicPerAquisitivo & " a " & d_DiasFinalPA
						Else
							s_DescRubrica = s_DescRubrica & "___/___/____ a ___/___/____"
						End If

					ElseIf vtRubGrv(i).Refer <> 0 Then
						i_pos5 = InStr(vtRubGrv(i).DenomRub, "aaaaa")
						i_pos = InStr(vtRubGrv(i).DenomRub, "aaa")
						If i_pos <> 0 Then
							If i_pos5 <> 0 Then
								s_Aux = Format6(vtRubGrv(i).Refer, "#,##0.0000", 0, 0)
							Else
								s_Aux = Format6(vtRubGrv(i).Refer, "#,##0.00", 0, 0)
							End If
							s_Aux = fExtraiValor(s_Aux)
							s_DescRubrica = Mid(vtRubGrv(i).DenomRub, 1, i_pos - 1) & s_Aux & " " & Mid(vtRubGrv(i).DenomRub, i_pos + 4)
						Else
							s_DescRubrica = vtRubGrv(i).DenomRub
						End If
					Else
						s_DescRubrica = vtRubGrv(i).DenomRub
					End If

					j = j + 1

					If j = 1 Then
						iNroLinha = iNroLinha + 1
						If iNroLinha > TamPag Then
							iNroLinha = 1
							iNroPagina = iNroPagina + 1
						End If
						oTRD.NroPagina = iNroPagina
						' Line numbers are stored times 100, which leaves room for the filler rows
						' below to sort between two printed lines.
						oTRD.NroLinha = iNroLinha * 100
						oTRD.CodRubrica1 = vtRubGrv(i).CodRubrica
						i_IdxProc = 34
						oTRD.DenRubrica1 = s_DescRubrica
						oTRD.Referencia1 = vtRubGrv(i).Refer
						oTRD.Valor1 = vtRubGrv(i).Valor
						oTRD.CodRubrica2 = 0
						oTRD.DenRubrica2 = ""
						oTRD.Referencia2 = 0
						oTRD.Valor2 = 0
						oTRD.CodRubrica3 = 0
						oTRD.DenRubrica3 = ""
						oTRD.Referencia3 = 0
						oTRD.Valor3 = 0
						t_tot = t_tot + oTRD.Valor1
						oTRD.ColRubrica = 1
						' Each column is saved as soon as it is filled. BuscaChave decides between
						' Salva(2) for an existing row and Salva(1) for a new one, so the same
						' line is rewritten as columns are added.
						If oTRD.BuscaChave() Then
							oTRD.Salva(2)
						Else
							oTRD.Salva(1)
						End If
					ElseIf j = 2 Then
						i_IdxProc = 40
						oTRD.CodRubrica2 = vtRubGrv(i).CodRubrica
						i_IdxProc = 44
						oTRD.DenRubrica2 = s_DescRubrica
						oTRD.Referencia2 = vtRubGrv(i).Refer
						oTRD.Valor2 = vtRubGrv(i).Valor
						oTRD.CodRubrica3 = 0
						oTRD.DenRubrica3 = ""
						oTRD.Referencia3 = 0
						oTRD.Valor3 = 0
						t_tot = t_tot + oTRD.Valor2
						oTRD.ColRubrica = 2
						If oTRD.BuscaChave() Then
							oTRD.Salva(2)
						Else
							oTRD.Salva(1)
						End If
					Else
						oTRD.CodRubrica3 = vtRubGrv(i).CodRubrica
						oTRD.DenRubrica3 = s_DescRubrica
						oTRD.Referencia3 = vtRubGrv(i).Refer
						oTRD.Valor3 = vtRubGrv(i).Valor
						oTRD.ColRubrica = 3
						If oTRD.BuscaChave() Then
							oTRD.Salva(2)
						Else
							oTRD.Salva(1)
						End If
						j = 0
						t_tot = t_tot + oTRD.Valor3
					End If
				Else
					i_b2 = False
					Select Case i
						Case 5000, 5300, 5610, 5900, 6300, 6610, 7000
							i_b2 = True
						Case 5100, 5400, 5700, 6000, 6410, 6800, 7100
							i_b2 = True
						Case 5200, 5500, 5800, 6200, 6500, 6900
							i_b2 = True
					End Select

					s_DescRubrica = ""

					If i_b2 Then
						If i Mod 100 = 0 Then
							i_ListItens = i \ 100
						Else
							i_ListItens = i \ 10
						End If
						oTRD.CodRubrica1 = 0
						oTRD.DenRubrica1 = ""
						oTRD.Referencia1 = 0
						oTRD.Valor1 = 0
						oTRD.CodRubrica2 = 0
						oTRD.DenRubrica2 = ""
						oTRD.Referencia2 = 0
						oTRD.Valor2 = 0
						oTRD.CodRubrica3 = 0
						oTRD.DenRubrica3 = ""
						oTRD.Referencia3 = 0
						oTRD.Valor3 = 0
						oTRD.TituloQuadro = "1P"

						j = j + 1

						If j = 1 Then
							iNroLinha = iNroLinha + 1
							If iNroLinha > TamPag Then
								iNroLinha = 1
								iNroPagina = iNroPagina + 1
							End If
							oTRD.NroPagina = iNroPagina
							oTRD.NroLinha = iNroLinha * 100
							oTRD.ColRubrica = 1
							oTRD.CodRubrica1 = i_ListItens
							oTRD.DenRubrica1 = fGeraNomeProv(i)
							oTRD.Referencia1 = 99991234
						ElseIf j = 2 Then
							oTRD.ColRubrica = 2
							oTRD.CodRubrica2 = i_ListItens
							oTRD.DenRubrica2 = fGeraNomeProv(i)
							oTRD.Referencia2 = 99991234
						Else
							oTRD.ColRubrica = 3
							oTRD.CodRubrica3 = i_ListItens
							oTRD.DenRubrica3 = fGeraNomeProv(i)
							oTRD.Referencia3 = 99991234
							j = 0
						End If
						If oTRD.BuscaChave() Then
							oTRD.Salva(2)
						Else
							oTRD.Salva(1)
						End If
					End If
				End If
			Next i
			i_IdxProc = 45

			' A partly filled last line is saved once more so its final column state is stored.
			If j <> 0 Then
				If oTRD.BuscaChave() Then
					oTRD.Salva(2)
				Else
					oTRD.Salva(1)
				End If
			End If

			i_IdxProc = 46

			' The gross total row goes in column 3 under block 2P with code 997. Its page and line
			' are kept in iLinhaAtu and iColAtu for the adjustment row and the earnings filler
			' rows.
			oTRD.TituloQuadro = "2P"
			iNroLinha = iNroLinha + 1
			If iNroLinha > TamPag Then
				iNroLinha = 1
				iNroPagina = iNroPagina + 1
			End If
			oTRD.NroPagina = iNroPagina
			oTRD.NroLinha = iNroLinha * 100
			iLinhaAtu = iNroPagina
			iColAtu = iNroLinha * 100
			oTRD.CodRubrica1 = 0
			oTRD.DenRubrica1 = ""
			oTRD.Referencia1 = 0
			oTRD.Valor1 = 0
			oTRD.CodRubrica2 = 0
			oTRD.DenRubrica2 = ""
			oTRD.Referencia2 = 0
			oTRD.Valor2 = 0
			oTRD.CodRubrica3 = 997
			oTRD.DenRubrica3 = "TOTAL BRUTO"
			oTRD.Referencia3 = 0
			t_tot = Format6(t_tot, "#,##0.00", 0, 0)
			oTRD.Valor3 = t_tot
			If oTRD.BuscaChave() Then
				oTRD.Salva(2)
			Else
				oTRD.Salva(1)
			End If


			'
			'   Desconto
			'

			k = 0

			i_IdxProc = 47
			t_desc = 0

			For i = 1 To UBound6(vtRubGrv, 1)
				If vtRubGrv(i).TipoRub = "D" Then

					oTRD.TituloQuadro = "3D"
					k = k + 1

					If k = 1 Then
						iNroLinha = iNroLinha + 1
						If iNroLinha > TamPag Then
							iNroLinha = 1
							iNroPagina = iNroPagina + 1
						End If
						oTRD.NroPagina = iNroPagina
						oTRD.NroLinha = iNroLinha * 100
						oTRD.CodRubrica1 = vtRubGrv(i).CodRubrica
						If vtRubGrv(i).Refer <> 0 Then
							i_pos5 = InStr(vtRubGrv(i).DenomRub, "aaaaa")
							i_pos = InStr(vtRubGrv(i).DenomRub, "aaa")
							' The denomination marker replacement here follows the same rule as
							' for earnings.
							If i_pos <> 0 And vtRubGrv(i).Refer <> 0 Then
								If i_pos5 <> 0 Then
									s_Aux = Format6(vtRubGrv(i).Refer, "#,##0.0000", 0, 0)
								Else
									s_Aux = Format6(vtRubGrv(i).Refer, "#,##0.00", 0, 0)
								End If
								s_Aux = fExtraiValor(s_Aux)
								oTRD.DenRubrica1 = Mid(vtRubGrv(i).DenomRub, 1, i_pos - 1) & s_Aux & " " & Mid(vtRubGrv(i).DenomRub, i_pos + 4)
							Else
								oTRD.DenRubrica1 = vtRubGrv(i).DenomRub
							End If
						Else
							oTRD.DenRubrica1 = vtRubGrv(i).DenomRub
						End If

						oTRD.Referencia1 = vtRubGrv(i).Refer
						oTRD.Valor1 = vtRubGrv(i).Valor
						oTRD.CodRubrica2 = 0
						oTRD.DenRubrica2 = ""
						oTRD.Referencia2 = 0
						oTRD.Valor2 = 0
						oTRD.CodRubrica3 = 0
						oTRD.DenRubrica3 = ""
						oTRD.Referencia3 = 0
						oTRD.Valor3 = 0
						oTRD.ColRubrica = 1
						If oTRD.BuscaChave() Then
							oTRD.Salva(2)
						Else
							oTRD.Salva(1)
						End If
						t_desc = t_desc + oTRD.Valor1
					ElseIf k = 2 Then
						oTRD.CodRubrica2 = vtRubGrv(i).CodRubrica
						If vtRubGrv(i).Refer <> 0 Then
							i_pos5 = InStr(vtRubGrv(i).DenomRub, "aaaaa")
							i_pos = InStr(vtRubGrv(i).DenomRub, "aaa")
							If i_pos <> 0 And vtRubGrv(i).Refer <> 0 Then
								If i_pos5 <> 0 Then
									s_Aux = Format6(vtRubGrv(i).Refer, "#,##0.0000", 0, 0)
								Else
									s_Aux = Format6(vtRubGrv(i).Refer, "#,##0.00", 0, 0)
								End If
								s_Aux = fExtraiValor(s_Aux)
								oTRD.DenRubrica2 = Mid(vtRubGrv(i).DenomRub, 1, i_pos - 1) & s_Aux & " " & Mid(vtRubGrv(i).DenomRub, i_pos + 4)
							Else
								oTRD.DenRubrica2 = vtRubGrv(i).DenomRub
							End If
						Else
							oTRD.DenRubrica2 = vtRubGrv(i).DenomRub
						End If

						oTRD.Referencia2 = vtRubGrv(i).Refer
						oTRD.Valor2 = vtRubGrv(i).Valor
						oTRD.ColRubrica = 2
						If oTRD.BuscaChave() Then
							oTRD.Salva(2)
						Else
							oTRD.Salva(1)
						End If
						t_desc = t_desc + oTRD.Valor2
					Else
						oTRD.CodRubrica3 = vtRubGrv(i).CodRubrica
						If vtRubGrv(i).Refer <> 0 Then
							i_pos5 = InStr(vtRubGrv(i).DenomRub, "aaaaa")
							i_pos = InStr(vtRubGrv(i).DenomRub, "aaa")
							If i_pos <> 0 And vtRubGrv(i).Refer <> 0 Then
								If i_pos5 <> 0 Then
									s_Aux = Format6(vtRubGrv(i).Refer, "#,##0.0000", 0, 0)
								Else
									s_Aux = Format6(vtRubGrv(i).Refer, "#,##0.00", 0, 0)
								End If
								s_Aux = fExtraiValor(s_Aux)
								oTRD.DenRubrica3 = Mid(vtRubGrv(i).DenomRub, 1, i_pos - 1) & s_Aux & " " & Mid(vtRubGrv(i).DenomRub, i_pos + 4)
							Else
								oTRD.DenRubrica3 = vtRubGrv(i).DenomRub
							End If
						Else
							oTRD.DenRubrica3 = vtRubGrv(i).DenomRub
						End If

						oTRD.Referencia3 = vtRubGrv(i).Refer
						oTRD.Valor3 = vtRubGrv(i).Valor
						oTRD.ColRubrica = 3
						k = 0
						If oTRD.BuscaChave() Then
							oTRD.Salva(2)
						Else
							oTRD.Salva(1)
						End If
						t_desc = t_desc + oTRD.Valor3
					End If
				Else
					' Listed deduction slots with no deduction get a heading row from
					' fGeraNomeDesc. Slots under 1100 are divided by 10 (1020 gives 102), and the
					' others keep their index.
					i_b2 = False
					Select Case i
						Case 1000, 1030, 1141
							i_b2 = True
						Case 1010, 1121, 1142
							i_b2 = True
						Case 1020, 1122
							i_b2 = True
					End Select

					If i_b2 Then

						If i < 1100 Then
							i_ListItens = i \ 10
						Else
							i_ListItens = i
						End If
						oTRD.CodRubrica1 = 0
						oTRD.DenRubrica1 = ""
						oTRD.Referencia1 = 0
						oTRD.Valor1 = 0
						oTRD.CodRubrica2 = 0
						oTRD.DenRubrica2 = ""
						oTRD.Referencia2 = 0
						oTRD.Valor2 = 0
						oTRD.CodRubrica3 = 0
						oTRD.DenRubrica3 = ""
						oTRD.Referencia3 = 0
						oTRD.Valor3 = 0
						oTRD.TituloQuadro = "3D"
						k = k + 1

						If k = 1 Then
							iNroLinha = iNroLinha + 1
							If iNroLinha > TamPag Then
								iNroLinha = 1
								iNroPagina = iNroPagina + 1
							End If
							oTRD.NroPagina = iNroPagina
							oTRD.NroLinha = iNroLinha * 100
							oTRD.ColRubrica = 1
							oTRD.CodRubrica1 = i_ListItens
							oTRD.DenRubrica1 = fGeraNomeDesc(i)
							oTRD.Referencia1 = 99991234
						ElseIf k = 2 Then
							oTRD.ColRubrica = 2
							oTRD.CodRubrica2 = i_ListItens
							oTRD.DenRubrica2 = fGeraNomeDesc(i)
							oTRD.Referencia2 = 99991234
						Else
							oTRD.ColRubrica = 3
							oTRD.CodRubrica3 = i_ListItens
							oTRD.DenRubrica3 = fGeraNomeDesc(i)
							oTRD.Referencia3 = 99991234
							k = 0
						End If
						If oTRD.BuscaChave() Then
							oTRD.Salva(2)
						Else
							oTRD.Salva(1)
						End If
					End If
				End If
			Next i
			i_IdxProc = 48

			If k <> 0 Then
				If oTRD.BuscaChave() Then
					oTRD.Salva(2)
				Else
					oTRD.Salva(1)
				End If
			End If

			i_IdxProc = 49

			' The deductions total row (block 4D, code 998) keeps its line in iColDesc for the
			' deduction filler rows.
			oTRD.TituloQuadro = "4D"
			iNroLinha = iNroLinha + 1
			If iNroLinha > TamPag Then
				iNroLinha = 1
				iNroPagina = iNroPagina + 1
			End If
			oTRD.NroPagina = iNroPagina
			oTRD.NroLinha = iNroLinha * 100
			iColDesc = iNroLinha * 100
			oTRD.CodRubrica1 = 0
			oTRD.DenRubrica1 = ""
			oTRD.Referencia1 = 0
			oTRD.Valor1 = 0
			oTRD.CodRubrica2 = 0
			oTRD.DenRubrica2 = ""
			oTRD.Referencia2 = 0
			oTRD.Valor2 = 0
			oTRD.CodRubrica3 = 998
			oTRD.DenRubrica3 = "TOTAL DEDUÇÕES"
			oTRD.Referencia3 = 0
			t_desc = Format6(t_desc, "#,##0.00", 0, 0)
			oTRD.Valor3 = t_desc
			If oTRD.BuscaChave() Then
				oTRD.Salva(2)
			Else
				oTRD.Salva(1)
			End If

			i_IdxProc = 50
			oTRD.TituloQuadro = "5L"
			iNroLinha = iNroLinha + 1
			If iNroLinha > TamPag Then
				iNroLinha = 1
				iNroPagina = iNroPagina + 1
			End If
			oTRD.NroPagina = iNroPagina
			oTRD.NroLinha = iNroLinha * 100
			oTRD.CodRubrica1 = 0
			oTRD.DenRubrica1 = ""
			oTRD.Referencia1 = 0
			oTRD.Valor1 = 0
			oTRD.CodRubrica2 = 0
			oTRD.DenRubrica2 = ""
			oTRD.Referencia2 = 0
			oTRD.Valor2 = 0
			oTRD.CodRubrica3 = 999
			oTRD.DenRubrica3 = "VALOR LÍQUIDO"
			oTRD.Referencia3 = 0
			' The net is gross minus deductions, formatted to six decimals and truncated to two. A
			' negative net prints as 0 and the shortfall moves to t_liq2: 1000 minus 1200.50 gives
			' t_liq 0 and t_liq2 -200.50.
			t_liq = CR77Lib.oLib.CR_fTrunca(Format6(t_tot - t_desc, "##0.000000", 0, 0), 2)

			If t_liq < 0 Then
				t_liq2 = t_liq
				t_liq = 0
			Else
				t_liq2 = 0
			End If

			oTRD.Valor3 = t_liq
			If oTRD.BuscaChave() Then
				oTRD.Salva(2)
			Else
				oTRD.Salva(1)
			End If

			'imprime valor de ajuste do Saldo Devedor

			i_IdxProc = 51
			' The saldo devedor adjustment (code 99) goes into column 2 of the gross total row,
			' found again through the saved page and line. It is written even when t_liq2 is 0.
			oTRD.TituloQuadro = "2P"
			oTRD.ColRubrica = 2
			oTRD.NroPagina = iLinhaAtu
			oTRD.NroLinha = iColAtu
			oTRD.CodRubrica2 = 99
			oTRD.DenRubrica2 = "Ajuste do saldo devedor"
			oTRD.Referencia2 = 0
			oTRD.Valor2 = t_liq2
			oTRD.ColRubrica = 2

			If oTRD.BuscaChave() Then
				oTRD.Salva(2)
			Else
				oTRD.Salva(1)
			End If

			'   Acerta o tamanho da impresao.
			iLinhaLast = iNroLinha
			iPagLast = iNroPagina
			If (iLinhaLast < TamPag) Then
				iDiffNumLinha = TamPag - iLinhaLast
				If (iDiffNumLinha = 1) Then
					iDiffPagPri = 0
					iDiffPagSec = 1
				ElseIf (iLinhaAtu <> iPagLast) Then
					iDiffPagPri = 0
					iDiffPagSec = iDiffNumLinha
				Else
					iDiffPagSec = Int(iDiffNumLinha / 2)
					iDiffPagPri = iDiffNumLinha - iDiffPagSec
				End If

				For i = 1 To iDiffPagPri
					oTRD.TituloQuadro = "1P"
					oTRD.NroPagina = iPagLast
					' Filler rows get numbers just below the total row's, such as 701 and 702
					' before 800, so they sort at the end of the block.
					oTRD.NroLinha = iColAtu - 100 + i
					oTRD.CodRubrica1 = 0
					oTRD.DenRubrica1 = ""
					oTRD.Referencia1 = 0
					oTRD.Valor1 = 0
					oTRD.CodRubrica2 = 0
					oTRD.DenRubrica2 = ""
					oTRD.Referencia2 = 0
					oTRD.Valor2 = 0
					oTRD.CodRubrica3 = 0
					oTRD.DenRubrica3 = ""
					oTRD.Referencia3 = 0
					oTRD.Valor3 = 0
					If oTRD.BuscaChave() Then
						oTRD.Salva(2)
					Else
						oTRD.Salva(1)
					End If
				Next i
				For i = 1 To iDiffPagSec
					oTRD.TituloQuadro = "3D"
					oTRD.NroPagina = iPagLast
					oTRD.NroLinha = iColDesc - 100 + i
					oTRD.CodRubrica1 = 0
					oTRD.DenRubrica1 = ""
					oTRD.Referencia1 = 0
					oTRD.Valor1 = 0
					oTRD.CodRubrica2 = 0
					oTRD.DenRubrica2 = ""
					oTRD.Referencia2 = 0
					oTRD.Valor2 = 0
					oTRD.CodRubrica3 = 0
					oTRD.DenRubrica3 = ""
					oTRD.Referencia3 = 0
					oTRD.Valor3 = 0
					If oTRD.BuscaChave() Then
						oTRD.Salva(2)
					Else
						oTRD.Salva(1)
					End If
				Next i
			End If

			i_IdxProc = 52
			' The remuneration basis is MAIORREM under options 0 and 1 and REMCAGED under option
			' 2. Otherwise it comes from the previous competence: RemMesAnt is zeroed before the
			' call and copied after it, so it stays 0 unless the call changes it.
			If opAprRem(0).Value Then
				oTRH.RemFinsResc = d_RemRes
			ElseIf opAprRem(1).Value Then
				oTRH.RemFinsResc = d_RemRes
			ElseIf opAprRem(2).Value Then
				oTRH.RemFinsResc = d_TempAux
			Else
				RemMesAnt = 0
				i_b = fGetVlrGfipFichaMesAnt(oTRH.CodPessoa, compet_ant) <> 0
				oTRH.RemFinsResc = RemMesAnt
			End If

			' agregar a pensao alimenticia.

			i_IdxProc = 53
			' The pension comes from a user field whose number is the global parameter read
			' earlier. The decimal value is preferred, then the integer value, and 0 when neither
			' is set or the field is absent.
			If oEstCUs.BuscaValorCmpUsr(oTRH.CodPessoa, CShort(Val(Trim(C_Pensao)))) Then
				If oEstCUs.VcuValorDbl <> 0 Then ' numero virgula
					oTRH.PensaoAlim = oEstCUs.VcuValorDbl
				ElseIf oEstCUs.VcuValorInt <> 0 Then ' numero inteiro
					oTRH.PensaoAlim = oEstCUs.VcuValorInt
				Else
					oTRH.PensaoAlim = 0
				End If
			Else
				oTRH.PensaoAlim = 0
			End If

			' agregar a pensao alimenticia de fgts.
			i_IdxProc = 54
			If oEstCUs.BuscaValorCmpUsr(oTRH.CodPessoa, CShort(Val(Trim(C_PensaoFGTS)))) Then
				If oEstCUs.VcuValorDbl <> 0 Then ' numero virgula
					oTRH.PensaoAlimFGTS = oEstCUs.VcuValorDbl
				ElseIf oEstCUs.VcuValorInt <> 0 Then ' numero inteiro
					oTRH.PensaoAlimFGTS = oEstCUs.VcuValorInt
				Else
					oTRH.PensaoAlimFGTS = 0
				End If
			Else
				oTRH.PensaoAlimFGTS = 0
			End If

			i_IdxProc = 55
			' The header receives the recomputed totals, and Valor1 to Valor5 are cleared. TotPag
			' is the page of the last row written for this person.
			oTRH.totProv = t_tot
			oTRH.totDesc = t_desc
			oTRH.TotLiq = t_liq
			oTRH.Valor1 = 0
			oTRH.Valor2 = 0
			oTRH.Valor3 = 0
			oTRH.Valor4 = 0
			oTRH.Valor5 = 0

			oTRH.TotPag = iPagLast

			If opAprRem(0).Value Then
				oTRH.TipoSal = 1
			Else
				oTRH.TipoSal = 2
			End If

			' The header is upserted like the detail rows, and LeProximo moves the outer loop to
			' the next person.
			If oTRH.BuscaChave() Then
				oTRH.Salva(2)
			Else
				oTRH.Salva(1)
			End If

			oTRH.LeProximo()
		Loop
		i_IdxProc = 56

		Call sOcupaTempo()
		i_IdxProc = 57

		Report1.ClearSubRelatorios()
		Report1.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)

		' The selection limits the report to this company, competence, payroll type, start date
		' onward, complementary flag and this station's rows. The date is written as a
		' Date(year,month,day) formula.
		s_SelFormula = "{FICHAFINANC_HEADER.fihCodEmpresa} = " & "'" & CR77LibLogin.HSIS.CodEmpresa & "'"
		s_SelFormula = s_SelFormula & " and " & "{FICHAFINANC_HEADER.fihDataCompet} =" & CR77Lib.PC_lCompetencia
		s_SelFormula = s_SelFormula & " and " & "{FICHAFINANC_HEADER.fihTipoFolhaSecund} = " & "'" & CR77Lib.PC_sTpFolha & "'"
		s_SelFormula = s_SelFormula & " and " & "{FICHAFINANC_HEADER.fihDtInicVigencia} >= " & "Date(" & Year(CR77Lib.PC_dDtIniVig) & "," & Month(CR77Lib.PC_dDtIniVig) & "," & DateAndTime.Day(CR77Lib.PC_dDtIniVig) & ")"
		s_SelFormula = s_SelFormula & " and " & "{FICHAFINANC_HEADER.fihCaracFolha} = " & CR77Lib.PC_iFolhaComplem

		s_SelFormula = s_SelFormula & " and " & "{TERMO_RESC_HEADER.trhNroEstacao} = " & CR77LibLogin.HSIS.NroEstacao

		Report1.SelectionFormula = s_SelFormula

		' Apostrophes in free-text values are doubled so they cannot end the quoted formula
		' literal.
		Report1.SetFormula("NomEmpr= " & "'" & Replace(CR77LibLogin.HSIS.NomeEmpresa, "'", "''") & "'", 0)
		Report1.SetFormula("maskImpPIS= " & "'" & msgErro & "'", 1)
		Report1.SetFormula("maskImpFilial= " & "'" & s_Area & "'", 2)
		Report1.SetFormula("maskImpCEI= " & "'" & s_Empresa & "'", 3)
		Report1.SetFormula("maskImpCPF= " & "'" & s_CPF & "'", 4)
		Report1.SetFormula("CodAtivEcon= " & "'" & cod_ativ & "'", 5)
		Report1.SetFormula("NomePreposto= " & "'" & Replace(Me.txNomePreposto.Text, "'", "''") & "'", 6)
		Report1.SetFormula("RGPreposto= " & "'" & Replace(Me.txRGPreposto.Text, "'", "''") & "'", 7)
		Report1.SetFormula("CargoPreposto= " & "'" & Replace(Me.txCargoPreposto.Text, "'", "''") & "'", 8)
		Report1.SetFormula("P_CstGlb= " & "'" & CR77LibLogin.HSIS.CustomID & "'", 9)
		Report1.SetFormula("RubPreDeter= 1", 10)

		' The first print option runs the TRCT report (the standard one or the chosen one), then
		' the quitação/homologação term. The second runs only the TRCT, and any other choice only
		' the term. TipoTermo follows opTermoQH.
		If opImpTrctTermo(0).Value Then

			If opTermResc(0).Value Then
				Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrrcrt", False, 0)
			Else
				Report1.ReportFileName = s_NomeRpt
			End If

			If Not Report1.Action(2) Then
				i_bRet = CR77Lib.oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, vbCritical, "Impressão", 0)
			End If

			' Logon, selection and formulas are applied again before the second report so it runs
			' with the same selection and values.
			Report1.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)
			Report1.SelectionFormula = s_SelFormula
			Report1.SetFormula("NomEmpr= " & "'" & Replace(CR77LibLogin.HSIS.NomeEmpresa, "'", "''") & "'", 0)
			Report1.SetFormula("maskImpPIS= " & "'" & msgErro & "'", 1)
			Report1.SetFormula("maskImpFilial= " & "'" & s_Area & "'", 2)
			Report1.SetFormula("maskImpCEI= " & "'" & s_Empresa & "'", 3)
			Report1.SetFormula("maskImpCPF= " & "'" & s_CPF & "'", 4)
			Report1.SetFormula("CodAtivEcon= " & "'" & cod_ativ & "'", 5)
			Report1.SetFormula("NomePreposto= " & "'" & Replace(Me.txNomePreposto.Text, "'", "''") & "'", 6)
			Report1.SetFormula("RGPreposto= " & "'" & Replace(Me.txRGPreposto.Text, "'", "''") & "'", 7)
			Report1.SetFormula("CargoPreposto= " & "'" & Replace(Me.txCargoPreposto.Text, "'", "''") & "'", 8)
			Report1.SetFormula("P_CstGlb= " & "'" & CR77LibLogin.HSIS.CustomID & "'", 9)
			Report1.SetFormula("RubPreDeter= 1", 10)

			If opTermoQH(0).Value Then
				Report1.SetFormula("TipoTermo= 0", 11)
			ElseIf opTermoQH(1).Value Then
				Report1.SetFormula("TipoTermo= 1", 11)
			Else
				Report1.SetFormula("TipoTermo= 2", 11)
			End If
			Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrteqh", False, 0)
			If Not Report1.Action(3) Then
				i_bRet = CR77Lib.oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, vbCritical, "Impressão", 0)
			End If

		ElseIf opImpTrctTermo(1).Value Then

			If opTermResc(0).Value Then
				Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrrcrt", False, 0)
			Else
				Report1.ReportFileName = s_NomeRpt
			End If
			If Not Report1.Action(2) Then
				i_bRet = CR77Lib.oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, vbCritical, "Impressão", 0)
			End If

		Else
			If opTermoQH(0).Value Then
				Report1.SetFormula("TipoTermo= 0", 11)
			ElseIf opTermoQH(1).Value Then
				Report1.SetFormula("TipoTermo= 1", 11)
			Else
				Report1.SetFormula("TipoTermo= 2", 11)
			End If
			Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrteqh", False, 0)
			If Not Report1.Action(2) Then
				i_bRet = CR77Lib.oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, vbCritical, "Impressão", 0)
			End If
		End If

		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
		Exit Sub

TrataErro:

		' Four report error numbers map to fixed messages, and 20533 goes to the generic handler.
		' Other errors show the progress marker, plus the rubric and slot when it stopped at 29.
		Select Case Err.Number
			Case 20504
				i_bRet = CR77Lib.oErr.CR_Msg(218, 64, "Impressão")
			Case 20506
				i_bRet = CR77Lib.oErr.CR_Msg(216, 64, "Impressão")
			Case 20510
				i_bRet = CR77Lib.oErr.CR_Msg(217, 64, "Impressão")
			Case 20515
				i_bRet = CR77Lib.oErr.CR_Msg(219, 64, "Impressão")
			Case 20533
				i_bRet = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), vbOKOnly, "Impressão")
			Case Else
				If (i_IdxProc = 29) Then
					i_bRet = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString() & "  Ln.: " & i_IdxProc & "  Rubr.: " & oTRD.CodigoRubrica & "  Grp.: " & i_ExibeRubr, vbOKOnly, "Impressão")
				Else
					i_bRet = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString() & "  Ln.: " & i_IdxProc, vbOKOnly, "Impressão")
				End If
		End Select
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
		Exit Sub
		Resume

	End Sub

End Class
