' Validates the vacation schedule typed into the form and fills in the values derived from it
' before saving. The checks run in a fixed order: the start date against non-working days, the
' legislation mode and existing payroll calculations, then the day counts and the acquisition
' period. It then derives the end, stability, return and payment dates, the competence and the
' balance, and checks those. It returns 1 only when every check passes or the user confirms each
' warning, and 0 otherwise. The flag lfLoading is held True while fields are rewritten and cleared
' on every exit.
Option Strict Off
Option Explicit On
Imports VBLibrary.VB6Methods
Imports VBLibrary.VB6VariantMethods
Partial Friend Class f77FeriasProgrEdita
	Inherits VBLibrary.VB6Form
#Region "Funções"
	''' <summary>
	''' The result stays at the Short default of 0 unless one of the two success paths assigns 1.
	''' </summary>
	Private Function lfPresetDeFerias() As Short
		
		Dim i As Short
		
		Dim lsCompetFer As String = ""
		
		Dim I2 As Short
		Dim a7 As Short
		Dim a4 As Short
		Dim liFluxoOIT As Short
		Dim I4 As Short
		Dim lnDiasFaltForaPAQ As Single
		Dim dData As Date
		
		Dim lnAvosFer As Single
		
		Dim lsMensErro As String = ""
		Dim ll75Dias As Object
		Dim bRet As Boolean
		Dim lsNomeCalend As String = ""
		Dim lsDescPadrFer As String = ""
		Dim lvVencimento As Object
		' The start date must parse before any working-day lookup, because the calls below convert
		' it with CDate.
		If IsDate6(txeDtIniUsu.FormattedText) = False Then
			i = oErr.CR_Msg(22, vbCritical, "Crítica: Início de Usufruição")
			txeDtIniUsu.SetFocus()
			GoTo Fim_lfPresetDeFerias
		End If
		
		' CR_f77VerifDiaNaoTrab returns True when the given date is not a working day for this
		' person's schedule, so a True here blocks the start date itself.
		If oModObj.CR_f77VerifDiaNaoTrab(HSIS.CodEmpresa, F_prfNroFilial, CDate(txeDtIniUsu.FormattedText), oModObj.CR_f76GetCodHorario(PP.lCodPess), PP.lCodPess, F_prfTpPessoa) = True Then
			MsgBox6("Data de início das férias é DSR ou Feriado!", vbCritical, "Crítica: Início de Usufruição")
			txeDtIniUsu.SetFocus()
			GoTo Fim_lfPresetDeFerias
		End If
		
		'Verifica dois dias antes das férias não podem ser de DSR ou feriado
		dData = DateAdd6("d", 1, txeDtIniUsu.FormattedText)
		bRet = oModObj.CR_f77VerifDiaNaoTrab(HSIS.CodEmpresa, F_prfNroFilial, dData, oModObj.CR_f76GetCodHorario(PP.lCodPess), PP.lCodPess, F_prfTpPessoa)
		If bRet = True Then
			MsgBox6("Férias não podem iniciar em um período de dois dias antes de DSR ou Feriado!" & "  Dia: " & dData, vbCritical, "Crítica: Início de Usufruição")
			txeDtIniUsu.SetFocus()
			GoTo Fim_lfPresetDeFerias
		End If
		dData = DateAdd6("d", 2, txeDtIniUsu.FormattedText)
		bRet = oModObj.CR_f77VerifDiaNaoTrab(HSIS.CodEmpresa, F_prfNroFilial, dData, oModObj.CR_f76GetCodHorario(PP.lCodPess), PP.lCodPess, F_prfTpPessoa)
		If bRet = True Then
			MsgBox6("Férias não podem iniciar em um período de dois dias antes de DSR ou Feriado!" & "  Dia: " & dData, vbCritical, "Crítica: Início de Usufruição")
			txeDtIniUsu.SetFocus()
			GoTo Fim_lfPresetDeFerias
		End If
		
		' The two branches mirror each other around the same cutoff date. With liLegisCalc = 0, a
		' start on or after the cutoff (DateDiff <= 0) is flagged. Otherwise, a start before it
		' (DateDiff > 0) is flagged. Answering No continues and writes an audit record instead of
		' aborting.
		If liLegisCalc = 0 Then
			ll75Dias = CDate6(Format6("11/11/2017", "dd/mm/yyyy"))
			If DateDiff6("d", txeDtIniUsu.FormattedText, ll75Dias) <= 0 Then
				lsMensErro = "A data de início das férias está incompatível com a legislação em vigor."
				lsMensErro = lsMensErro & " Verifique nos Parâmetros de Férias a legislação em vigor ou altere a data de início!"
				lsMensErro = lsMensErro & "  Encerra Rotina?"
				If MsgBox6(lsMensErro, vbQuestion + vbYesNo, "Crítica") = vbYes Then GoTo Fim_lfPresetDeFerias
				'Registrar no Audit
				oAudit.CR_Registra("Início das férias incompatível com a legislação definidao em Parâmetros de Férias/Matr.: " & F_prfMatricula)
			End If
		Else
			ll75Dias = CDate6(Format6("11/11/2017", "dd/mm/yyyy"))
			If DateDiff6("d", txeDtIniUsu.FormattedText, ll75Dias) > 0 Then
				lsMensErro = "A data de início das férias está incompatível com a legislação em vigor."
				lsMensErro = lsMensErro & " Verifique nos Parâmetros de Férias a legislação em vigor ou altere a data de início!"
				lsMensErro = lsMensErro & " Encerra Rotina?"
				If MsgBox6(lsMensErro, vbQuestion + vbYesNo, "Crítica") = vbYes Then GoTo Fim_lfPresetDeFerias
				'Registrar no Audit
				oAudit.CR_Registra("Início das férias incompatível com a legislação definida em Parâmetros de Férias/Matr.: " & F_prfMatricula)
			End If
		End If
		
		' In edit mode, changing the start date is refused outright when a vacation calculation
		' already exists for the previously saved start date.
		If lfModoEdicao = 2 And IsDate6(txeDtIniUsu.FormattedText) Then
			'Comparado pela string devido ao uso da máscara
			If txeDtIniUsu.FormattedText <> oProgFer.InicUsofruicao Then
				If F_Main.oREMObj.REM_fTemCalculoFerias(P_EmpTpFolha, PP.lCodPess, oProgFer.CompetFerias, 1, oProgFer.InicUsofruicao) Then
					lsMensErro = "Existe um cálculo de férias para a data de início anterior (" & oProgFer.InicUsofruicao & ")."
					lsMensErro = lsMensErro & " Cancele o cálculo antes de alterar a data de início das férias!"
					MsgBox6(lsMensErro, vbCritical, "Verificação")
					GoTo Fim_lfPresetDeFerias
				End If
			End If
		End If
		
		' This checks for a calculation at the new start date. For CST0046 it is a hard stop; for
		' every other customization the user may choose to continue.
		If lfModoEdicao = 2 And IsDate6(txeDtIniUsu.FormattedText) = True Then
			bRet = F_Main.oREMObj.REM_fTemCalculoFerias(P_EmpTpFolha, PP.lCodPess, oProgFer.CompetFerias, 1, txeDtIniUsu.FormattedText)
			If bRet = True Then
				If HSIS.CustomID = "CST0046" Then
					lsMensErro = "Já existe um Cálculo de Férias para esta programação, a continuação do processo de edição poderá estabelecer"
					lsMensErro = lsMensErro & " um conflito entre programação e cálculo. A edição será interrompida para que o cálculo"
					lsMensErro = lsMensErro & " de férias seja cancelado antes de retornar à edição desta programação."
					MsgBox6(lsMensErro, vbCritical, "Crítica")
					GoTo Fim_lfPresetDeFerias
				End If

				lsMensErro = "Já existe um Cálculo de Férias para esta programação, a continuação do processo de edição poderá estabelecer"
				lsMensErro = lsMensErro & " um conflito entre programação e cálculo. O ideal é interromper a edição e cancelar o cálculo"
				lsMensErro = lsMensErro & " de férias antes de retornar à edição desta programação. Interrompe Processo?"
				If MsgBox6(lsMensErro, vbQuestion + vbYesNo, "Inclusão") = vbYes Then GoTo Fim_lfPresetDeFerias
				
			End If
		End If
		
		'Verifica a matrícula
		If IsNumeric6(F_prfMatricula) = False Then
			i = oErr.CR_Msg(190, vbCritical, "Crítica: Inclusão")
			GoTo Fim_lfPresetDeFerias
		End If
		
		'Verifica se número de dias foi informado
		lfLoading = True
		' Blank day fields are set to 0 so that the CDbl conversions below get a number rather
		' than an empty string.
		If Trim(txDiasTotal.Text) = "" Then
			txDiasTotal.Text = 0
		End If
		If Val(txDiasTotal.Text) = 0 And liNroPer = 2 Then
			i = oErr.CR_Msg(233, vbCritical, "Crítica: Inclusão")
			GoTo Fim_lfPresetDeFerias
		End If
		
		'Verifica se saldo é zero e tenta inclusão do 3o.
		If Val(txDiasTotal.Text) = 0 And liNroPer = 3 Then
			MsgBox6("Para programar 3o. período de férias é necessário haver saldo do 2o. período!", vbCritical, "Crítica: Inclusão")
			GoTo Fim_lfPresetDeFerias
		End If
		
		'Verifica se número de dias de férias foi informado
		If Trim(txDias.Text) = "" Then
			txDias.Text = 0
		End If
		
		If Trim(txDiasAbono.Text) = "" Then
			txDiasAbono.Text = 0
		End If
		
		'Verifica o período aquisitivo
		If IsDate6(txDtIniAqs.Text) = False Then
			i = oErr.CR_Msg(22, vbCritical, "Crítica: Período Aquisitivo")
			txDtIniAqs.SetFocus()
			GoTo Fim_lfPresetDeFerias
		End If
		
		'Verifica o período aquisitivo
		If IsDate6(txDtFimAqs.Text) = False Then
			i = oErr.CR_Msg(22, vbCritical, "Crítica")
			txDtFimAqs.SetFocus()
			GoTo Fim_lfPresetDeFerias
		End If
		
		'Verifica início do usufruto
		If IsDate6(txeDtIniUsu.FormattedText) = False Then
			i = oErr.CR_Msg(22, vbCritical, "Crítica: Início de Usufruição")
			txeDtIniUsu.SetFocus()
			GoTo Fim_lfPresetDeFerias
		End If
		
		' The error handler only covers code from here on; failures in the checks above are not
		' routed to Erro_lfPresetDeFerias.
		On Error GoTo Erro_lfPresetDeFerias
		
		lfLoading = True
		
		' A zero total falls back to the full entitlement Direito, and a total above Direito is
		' rejected.
		If CDbl(txDiasTotal.Text) = 0 Then
			txDiasTotal.Text = Direito
		End If
		
		If CDbl(txDiasTotal.Text) = 0 And Direito = 0 Then
			i = MsgBox6("Valor informado inválido!", vbInformation, "Crítica")
			GoTo Fim_lfPresetDeFerias
		ElseIf CDbl(txDiasTotal.Text) > Direito Then 
			i = oErr.CR_Msg(236, vbInformation, "Abono Pecuniário")
			GoTo Fim_lfPresetDeFerias
		End If
		
		
		If chkAbono.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
			'Verifica se não foi informado o abono pecuniário
			If CDbl(txDiasAbono.Text) = 0 Then
				i = oErr.CR_Msg(235, vbInformation, "Abono Pecuniário")
				txDiasAbono.Text = Format6((CDbl(txDiasTotal.Text) / 3), "#0.00")
				txDias.Text = Format6(CDbl(txDiasTotal.Text) - CDbl(txDiasAbono.Text), "#0.00")
			End If
		Else
			txDiasAbono.Text = 0
		End If
		
		'Caso nenhum valor de dias de férias for informado assume todo o direito
		If CDbl(txDias.Text) = 0 Then
			txDias.Text = Format6(CDbl(txDiasTotal.Text) - CDbl(txDiasAbono.Text), "#0.00")
		End If
		
		'Caso dias de férias mais o abono pecuniário for diferente do direito
		If CDbl(txDias.Text) + CDbl(txDiasAbono.Text) <> CDbl(txDiasTotal.Text) Then
			i = oErr.CR_Msg(237, vbInformation, "Dias de Férias Concedidos")
			GoTo Fim_lfPresetDeFerias
		End If
		
		' The end date is inclusive and the fractional days are dropped by Fix. For example, 20.5
		' days from the 1st of a month ends on the 20th.
		txeDtFimUsu.Text = DateAdd6("d", Fix(txDias.Text) - 1, txeDtIniUsu.FormattedText)
		
		'*****************************************************************************
		'CST0020 - AJUSTE DE DATAS E SALVAMENTO DO PADRÃO DE FÉRIAS - 18/04/05
		'*****************************************************************************
		If liLegisCalc = 1 Then
			'Recupera os períodos já programados
			Call F_fBuscaPerGozoFeriasAnteriores(F_prfCodPessoa, F_prfDtIniAqs, I2, a7)
			
			'Caso seja a programação de um 1o. e 2o. período
			If liNroPer = 1 Then
				I2 = CShort(txDias.Text)
			ElseIf liNroPer = 2 Then 
				a7 = CShort(txDias.Text)
			End If
			
			'Caso programação do 1o./2o. trate-se de um SUB-período ou trate-se de um próximo 2o. período que não ultrapasse 3 períodos
			If I2 < 14 And a7 < 14 Then
				'Verifica período mínimo de 14 dias
				If Val(txDias.Text) < 14 And (Direito - (CSng(txDias.Text) + CSng(txDiasAbono.Text))) < 14 And (liNroPer <> 1 Or liOptTratamPAQ <> 1) Then
					If MsgBox6("Um período de férias deve ser no mínimo de 14 dias! Continua?", vbQuestion + vbYesNo, "Crítica") <> vbYes Then GoTo Fim_lfPresetDeFerias
					oAudit.CR_Registra("Um período de férias deve ser no mínimo de 14 dias/Matr.: " & F_prfMatricula)
				ElseIf liNroPer = 3 And Val(txDias.Text) < 14 Then 
					If MsgBox6("Um período de férias deve ser no mínimo de 14 dias! Continua?", vbQuestion + vbYesNo, "Crítica") <> vbYes Then GoTo Fim_lfPresetDeFerias
					oAudit.CR_Registra("Um período de férias deve ser no mínimo de 14 dias/Matr.: " & F_prfMatricula)
				ElseIf Val(txDias.Text) < 5 And (liNroPer <> 1 Or liOptTratamPAQ <> 1) Then 
					If MsgBox6("Período de férias não pode ser inferior a 5 dias! Continua?", vbQuestion + vbYesNo, "Crítica") <> vbYes Then GoTo Fim_lfPresetDeFerias
					oAudit.CR_Registra("Período de férias não pode ser inferior a 5 dias/Matr.: " & F_prfMatricula)
				End If
			Else
				'Caso seja o 1o. período calcula sobre o saldo
				If liNroPer = 1 Then
					' A first period over 25 days that still leaves days unused triggers the
					' warning. For example, with Direito 30 and 27 days with no bonus, 3 days
					' remain.
					If CDbl(txDias.Text) > 25 And Direito <> Val(txDias.Text) And (Direito - (CSng(txDias.Text) + CSng(txDiasAbono.Text))) <> 0 Then
						If MsgBox6("O período de férias restante não pode ser inferior a 5 dias! Continua?", vbQuestion + vbYesNo, "Crítica") <> vbYes Then GoTo Fim_lfPresetDeFerias
						oAudit.CR_Registra("O período de férias restante não pode ser inferior a 5 dias/Matr.: " & F_prfMatricula)
					End If
				End If
				
				'Caso seja o 2o. período calcula sobre o saldo
				If liNroPer = 2 Then
					' For a second period, the days already in the first period (I2) are added
					' before the 25-day threshold is compared.
					If I2 + CDbl(txDias.Text) > 25 And Direito <> CDbl(txDias.Text) And (Direito - (CSng(txDias.Text) + CSng(txDiasAbono.Text))) <> 0 Then
						If MsgBox6("O período de férias restante não pode ser inferior a 5 dias! Continua?", vbQuestion + vbYesNo, "Crítica") <> vbYes Then GoTo Fim_lfPresetDeFerias
						oAudit.CR_Registra("O período de férias restante não pode ser inferior a 5 dias/Matr.: " & F_prfMatricula)
					End If
				End If
				
				If Val(txDias.Text) < 5 Then
					If MsgBox6("Período de férias não pode ser inferior a 5 dias! Continua?", vbQuestion + vbYesNo, "Crítica") <> vbYes Then GoTo Fim_lfPresetDeFerias
					oAudit.CR_Registra("Período de férias não pode ser inferior a 5 dias/Matr.: " & F_prfMatricula)
				End If
			End If
		End If
		
		
		mskDataFimEstabilidade.Text = ""
		
		'CST0018-R3 - 29/03/05 - Verifica se a pessoa é de regra OIT
		If oModObj.CR_f77RegraOIT(PP.lCodPess, liFluxoOIT) = True Then
			If oModObj.CR_f77RegraOITFeriados(HSIS.CodEmpresa, F_prfNroFilial, CDate(txeDtIniUsu.FormattedText), CDate(txeDtFimUsu.FormattedText), oModObj.CR_f76GetCodHorario(PP.lCodPess), PP.lCodPess, a4) Then
				mskDataFimEstabilidade.Text = txeDtFimUsu.FormattedText
				'Caso seja fluxo consecutivo adiciona os dias
				If liFluxoOIT = 2 Then
					'Retorno conta apenas feriado + sabado + dsr
					mskDataFimEstabilidade.Text = DateAdd6("d", a4, mskDataFimEstabilidade.FormattedText)
				Else
					For i = 1 To a4
						mskDataFimEstabilidade.Text = DateAdd6("d", 1, mskDataFimEstabilidade.FormattedText)
						If oModObj.CR_fGetProxDiaUtil(P_EmpHorar, mskDataFimEstabilidade.FormattedText, PP.lCodPess, DataRetorno) = True Then
							mskDataFimEstabilidade.Text = DataRetorno
						End If
					Next 
				End If
			Else
				mskDataFimEstabilidade.Text = txeDtFimUsu.FormattedText
			End If
			' The return date is the day after the stability end. It is moved to the next working
			' day unless the option DataRetornoPosTerminoFerias is set.
			txeDtRet.Text = DateAdd6("d", 1, mskDataFimEstabilidade.FormattedText)
			If F_Opcoes.DataRetornoPosTerminoFerias = False Then
				If oModObj.CR_fGetProxDiaUtil(P_EmpHorar, txeDtRet.FormattedText, PP.lCodPess, DataRetorno) = True Then
					txeDtRet.Text = DataRetorno
				End If
			End If
		End If
		
		
		'Calcula quando o campo pagto não for preenchido
		If IsDate6(txeDtPagto.FormattedText) = False Or HSIS.CustomID = "CST0065" Then
			' CST0065 always recomputes payment as a Wednesday before the start, even when a
			' payment date is already filled. DayOfWeek runs from Sunday = 0, so a Monday start
			' (1) gives 7 - 2 = 5 days back, and a Friday start (5) gives 7 + 2 = 9 days back.
			If HSIS.CustomID = "CST0065" Then
				I4 = 0
				a7 = CDate(txeDtIniUsu.FormattedText).DayOfWeek
				If a7 >= 3 Then
					I4 = 7 + (a7 - 3)
				Else
					I4 = 7 - (3 - a7)
				End If
				txeDtPagto.Text = DateAdd6("d", I4 * -1, txeDtIniUsu.FormattedText)
			Else
				' Otherwise, payment is liDiasAntes days before the start. The branch's payment
				' calendar then suggests a due date, which replaces the computed date only if the
				' user confirms.
				txeDtPagto.Text = DateAdd6("d", liDiasAntes * -1, txeDtIniUsu.FormattedText)
				bRet = fBuscaCalendario(HSIS.CodEmpresa, F_prfNroFilial, lsNomeCalend, lsDescPadrFer)
				bRet = oModObj.CR_f77AjustaVectoTitulo(lsNomeCalend, txeDtPagto.FormattedText, 0, 1, 0, lvVencimento)
				If CDate6(txeDtPagto.FormattedText) <> CDate6(lvVencimento) Then
					lsMensErro = "A data de pagamento das férias será ajustada conforme o Cadastro do Calendário de Pagamentos. Confirma "
					lsMensErro = lsMensErro & " o ajuste da data?"
					If MsgBox6(lsMensErro, vbQuestion + vbYesNo, "Aviso") = vbYes Then txeDtPagto.Text = CStr(lvVencimento)
				End If
			End If
		End If
		
		'Calcula quando o campo dtretorno não for preenchido
		If IsDate6(txeDtRet.FormattedText) = False Then
			txeDtRet.Text = DateAdd6("d", 1, txeDtFimUsu.FormattedText)
			If HSIS.CustomID <> "CST0013" Then
				If F_Opcoes.DataRetornoPosTerminoFerias = False Then
					If oModObj.CR_fGetProxDiaUtil(P_EmpHorar, txeDtRet.FormattedText, PP.lCodPess, DataRetorno) = True Then
						txeDtRet.Text = DataRetorno
					End If
				End If
			End If
		End If
		
		' A negative DateDiff means the vacation starts before the acquisition period has ended,
		' which the user must confirm.
		If DateDiff6("d", txDtFimAqs.Text, txeDtIniUsu.FormattedText) < 0 Then
			If oErr.CR_Msg(159, vbQuestion + vbYesNo, "Crítica") <> vbYes Then
				txeDtIniUsu.SetFocus()
				GoTo Fim_lfPresetDeFerias
			End If
			
			'Caso for um sub-período (tratamento à parte), caso contrário fica libertino e não avisa.
			If liNroPer = 1 And liOptTratamPAQ = 1 Then
				' For an incomplete first period, the proportional entitlement is DireitoPadrao /
				' 12 per avo from fCalcAvosFerias. For example, 30 / 12 * 6 = 15 days.
				lnDiasFaltForaPAQ = DateDiff6("d", txDtIniAqs.Text, txeDtIniUsu.FormattedText)
				lnAvosFer = Fix(lnDiasFaltForaPAQ / 30)
				If lnDiasFaltForaPAQ - (lnAvosFer * 30) >= 15 Then
					lnAvosFer = lnAvosFer + 1
				End If
				lnAvosFer = CSng(fCalcAvosFerias)
				lnAvosFer = (DireitoPadrao / 12) * lnAvosFer
				
				' Accepting the adjustment replaces the total and the days with the proportional
				' value, clears the bonus and recomputes the end date. Refusing it aborts.
				If CDbl(txDiasTotal.Text) > lnAvosFer Then
					If MsgBox6("Confirma ajuste do direito de férias?", vbQuestion + vbYesNo, "Crítica") = vbYes Then
						'DTS473 Ajuste do direito no Primeiro Período
						txDiasTotal.Text = lnAvosFer
						txDias.Text = txDiasTotal.Text
						txDiasAbono.Text = 0
						Direito = txDiasTotal.Text
						txeDtFimUsu.Text = DateAdd6("d", Fix(txDias.Text) - 1, txeDtIniUsu.FormattedText)
						MsgBox6("Direito de férias ajustado, ajuste as datas e salve!", vbCritical, "Crítica")
					Else
						GoTo Fim_lfPresetDeFerias
					End If
				End If
				
				' CR_fSePessTemAfast returns 1 when there is something to confirm and -1 on a
				' processing error, which aborts. Any other value continues.
				i = oModObj.CR_fSePessTemAfast(PP.lCodPess, txeDtIniUsu.FormattedText, txeDtFimUsu.FormattedText)
				If i = 1 Then
					i = oErr.CR_Msg(736, vbYesNo + vbQuestion + vbDefaultButton2, "Crítica")
					If i <> vbYes Then
						GoTo Fim_lfPresetDeFerias
					Else
						GoTo Seq_1
					End If
				ElseIf i = -1 Then 
					'Caso houve algum erro de processamento
					GoTo Fim_lfPresetDeFerias
				End If
' This path returns success right after setting the competence. It skips the blocking checks, the
' balance, the weekday labels and the payment and return alerts below.
Seq_1: 
				' The competence is the year followed by the two-digit month of the start, shown
				' with a slash. For example, month 3 of year Y becomes Y03 and is displayed as
				' Y/03.
				lsCompetFer = CStr(Year(CDate(txeDtIniUsu.FormattedText))) & Format6(Month(CDate(txeDtIniUsu.FormattedText)), "0#")
				llCompetFer = CInt(lsCompetFer)
				txCompet.Caption = Format6(llCompetFer, "####\/##")
				
				lfPresetDeFerias = 1
				lfLoading = False
				Exit Function
			Else
				'DTS 344 - Caso for um sub-período (tratamento à parte), caso contrário fica libertino e não avisa.
				GoTo Seq_2
			End If
		End If
		
		If liOptTratamPAQ <> 0 Then
			lsMensErro = "Assinalamento para período aquisitivo incompleto inválido!"
			lsMensErro = lsMensErro & "Deve ser assinalado a opção 'Trata como completo' para a presente programação"
			lsMensErro = lsMensErro & " uma vez que o direito já foi adquirido."
			MsgBox6(lsMensErro, vbCritical, "Crítica")
			GoTo Fim_lfPresetDeFerias
		End If
		
Seq_2: 
		'*************************
		'Tratamento de Bloqueios
		'*************************
		'Verifica se o segundo Período já está vencido Req 84/05
		dData = DateAdd6("yyyy", 1, txDtFimAqs.Text)
		If DateDiff6("d", txeDtFimUsu.FormattedText, dData) < 0 Then
			If MsgBox6("Segundo período de férias vencido! Continua?", vbQuestion + vbYesNo, "Crítica") <> vbYes Then
				txeDtIniUsu.SetFocus()
				GoTo Fim_lfPresetDeFerias
			End If
		End If
		
		'REQ 84/05 - Verifica se tem algum impedimento para confirmar as férias
		If liLegisCalc = 0 Then
			'Caso seja o 3o. período e já tenha sido programado um período para o direito total do período (para legisl anterior a 05/11/2017)
			If (CSng(txDias.Text) + CSng(txDiasAbono.Text)) <> Direito Then
				dData = CDate(oModObj.CR_fGetDtNascim(PP.lCodPess))
				If IsDate6(dData) Then
					dData = DateAdd6("yyyy", 18, dData)
					If DateDiff6("d", dData, txeDtIniUsu.FormattedText) <= 0 Then
						MsgBox6("Menores de 18 anos devem gozar as férias em um único período!", vbCritical, "Crítica")
					End If
				End If
				
				dData = CDate(oModObj.CR_fGetDtNascim(PP.lCodPess))
				If IsDate6(dData) Then
					dData = DateAdd6("yyyy", 50, dData)
					If DateDiff6("d", dData, txeDtFimUsu.FormattedText) >= 0 Then
						MsgBox6("Maiores de 50 anos devem gozar as férias em um único período!", vbCritical, "Crítica")
					End If
				End If
			End If
		End If
		
		'Verifica se a pessoa tem um término
		i = oModObj.CR_fSePessTemAfast(PP.lCodPess, txeDtIniUsu.FormattedText, txeDtFimUsu.FormattedText)
		If i = 1 Then
			i = oErr.CR_Msg(736, vbYesNo + vbQuestion + vbDefaultButton2, "Crítica")
			If i <> vbYes Then
				GoTo Fim_lfPresetDeFerias
			Else
				GoTo Seq_3
			End If
		ElseIf i = -1 Then 
			'Caso houve algum erro de processamento
			GoTo Fim_lfPresetDeFerias
		End If
Seq_3: 
		'Calcular competência (ano e mês) pelo Inicio do Usufruto
		lsCompetFer = CStr(Year(CDate(txeDtIniUsu.FormattedText))) & Format6(Month(CDate(txeDtIniUsu.FormattedText)), "0#")
		llCompetFer = CInt(lsCompetFer)
		txCompet.Caption = Format6(llCompetFer, "####\/##")
		
		' The balance is the entitlement minus days and bonus, clamped at 0, and is always 0 for a
		' third period. For example, 30 - (14 + 0) = 16.
		If liNroPer <> 3 Then
			liSaldo = Direito - (CSng(txDias.Text) + CSng(txDiasAbono.Text))
		Else
			liSaldo = 0
		End If
		If liSaldo < 0 Then liSaldo = 0
		
		txSaldo.Caption = CStr(liSaldo)
		txAntec.Caption = CStr(0)
		'DTS 98 - Aviso de Cálculo já existente em modo de inclusão.
		If F_Main.oREMObj.REM_fTemCalculo(P_EmpTpFolha, PP.lCodPess, llCompetFer, 1) And lfModoEdicao = 1 Then
			lsMensErro = "Já existe um Cálculo de Férias nesta competência! Em princípio a inclusão deve ser interrompida"
			lsMensErro = lsMensErro & " e cancelado o cálculo antes da presente inclusão, ou se a programação for referente a"
			lsMensErro = lsMensErro & " outro período de férias é possível preservar o cálculo e confirmar a inclusão. Prossegue inclusão?"
			
			If MsgBox6(lsMensErro, vbQuestion + vbYesNo + vbDefaultButton2, "Inclusão") <> vbYes Then GoTo Fim_lfPresetDeFerias
		End If
		
		lblDiaSemIni.Caption = oModObj.CR_f76GetDiaSemana(P_EmpHorar, txeDtIniUsu.FormattedText, PP.lCodPess)
		lblDiaSemFim.Caption = oModObj.CR_f76GetDiaSemana(P_EmpHorar, txeDtFimUsu.FormattedText, PP.lCodPess)
		lblDiaSemPag.Caption = oModObj.CR_f76GetDiaSemana(P_EmpHorar, txeDtPagto.FormattedText, PP.lCodPess)
		lblDiaSemRet.Caption = oModObj.CR_f76GetDiaSemana(P_EmpHorar, txeDtRet.FormattedText, PP.lCodPess)
		
		' The payment date must come before the start and at most liDiasAntes days earlier. A gap
		' of more than 10 days in either direction is alerted separately.
		If DateDiff6("d", txeDtPagto.FormattedText, txeDtIniUsu.FormattedText) <= 0 Then
			lsMensErro = "A data de pagamento das férias não é anterior ao início das férias! Você confirma?"
			If MsgBox6(lsMensErro, vbQuestion + vbYesNo, "Aviso") <> vbYes Then
				GoTo Fim_lfPresetDeFerias
			End If
		ElseIf DateDiff6("d", txeDtPagto.FormattedText, txeDtIniUsu.FormattedText) > liDiasAntes Then  
			lsMensErro = "Verifique a data de pagamento das férias! Você confirma?"
			If MsgBox6(lsMensErro, vbQuestion + vbYesNo, "Aviso") <> vbYes Then GoTo Fim_lfPresetDeFerias
		End If
		
		'Geração de alerta caso não seja gerado o pagamento conforme o calendário 15/08/2003
		If Abs6(DateDiff6("d", txeDtPagto.FormattedText, txeDtIniUsu.FormattedText)) > 10 Then
			If MsgBox6("Confirma a data de Pagamento?", vbQuestion + vbYesNo, "Alerta") <> vbYes Then
				GoTo Fim_lfPresetDeFerias
			End If
		End If
		
		'Geração de alerta caso não seja gerado o retorno conforme DSR cadastrado
		If DateDiff6("d", txeDtFimUsu.FormattedText, txeDtRet.FormattedText) <> 1 Then
			If MsgBox6("Confirma a data de Retorno?", vbQuestion + vbYesNo, "Alerta") <> vbYes Then
				GoTo Fim_lfPresetDeFerias
			End If
		End If
		
		lfLoading = False
		
		lfPresetDeFerias = 1
		
		Exit Function
		
Fim_lfPresetDeFerias: 
		lfLoading = False
		Exit Function
		
Erro_lfPresetDeFerias: 
		' After the error is shown, Resume continues at Fim_lfPresetDeFerias, so the result stays
		' 0 and lfLoading is cleared.
		i = oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical, "Verificação", 0)
		Resume Fim_lfPresetDeFerias
		Resume
		
	End Function
#End Region
End Class
