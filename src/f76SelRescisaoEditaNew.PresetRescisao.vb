' Validates a termination entry on this form and fills its computed fields: notice dates, the
' competence month, due (FV) and proportional (FP) vacation avos with their absence deductions,
' 13th-salary avos, service months and days left on a fixed-term contract. Control runs top-down
' through checks, and each failed check jumps to FuncLeave, which releases both recordsets,
' selects SSTab1 tab 1 and returns False. For one customer ID the vacation avos come from the
' USANDOSUBIUMENTO block, which is reached by GoTo, loops over each acquisition year and jumps
' back to the 13th-salary step. nPosFase holds the marker that sends it back. lfLoading stays True
' while the form fields are rewritten and is reset on both exits.
Option Strict Off
Option Explicit On

Imports System
Imports VBLibrary
Imports CRLib80

Imports System.Collections.Generic

Partial Friend Class f76SelRescisaoEditaNew
	Inherits VBLibrary.VB6Form
	
	''' <summary>
	''' Returns True (stored as -1 in the Short result) only when every check passes; results are
	''' written straight into the form's text boxes and labels.
	''' </summary>
	Private Function lfPresetDeRescisao() As Short
		Dim sInIUltAqs As String = ""
		Dim sFimUltAqs As String = ""
		Dim sData As String = ""
		Dim sData2 As String = ""
		Dim llRetVal As Short
		
		Dim lAnoFech As String
		Dim lMesFech As String
		' Works as a return stack for the GoTo block at USANDOSUBIUMENTO. Pushing 1 makes that
		' block jump back to NAORECALCULARFALTASEFERIAS. If the stack is empty when the block
		' ends, it raises error 3, and the handler sends that to FuncLeave.
		Dim nPosFase As Stack(Of Integer) = New Stack(Of Integer)()
		
		Dim lnDias As Single
		Dim nMeses As Single
		Dim nAvosFVenc As Single
		Dim nVDTTC As Single
		Dim nAvAfast As Short
		Dim nAfastVenc As Short
		Dim nAfastCount As Short
		Dim nCodRes11 As Integer
		Dim rsPHist As ADODB.Recordset
		Dim rsEHist As ADODB.Recordset
		Dim nPerdAvosSusp As Short
		Dim lDiaMes As Short
		Dim dDirMax As Single
		Dim nAvosZerados As Short
		Dim lMesIniComp As Integer
		Dim lMesFimComp As Integer
		Dim nMesFimAux As Short
		Dim dPeriodos As Double
		Dim sFimAquis As String = ""
		Dim nI1 As Short
		Dim sDtIniPer As String = ""
		Dim sDtFimPer As String = ""
		Dim sConteudo As String = ""
		Dim inevitavel As Boolean
		Dim sDtLimite As String = ""
		Dim nMesesPerFV As Short
		Dim nMesesPerFP As Short
		Dim nMesesFV As Short
		Dim nMesesFP As Short
		Dim lnPerdFV As Short
		Dim lnPerdFP As Short
		Dim lnDiasFV As Short
		Dim lnDiasFP As Short
		Dim llPerdFV As Short
		Dim llPerdFP As Short
		Dim sIniPerAqs As String = ""
		Dim sFimPerAqs As String = ""
		Dim sDtRetAfastPer As String = ""
		Dim lbFerPaga As Boolean
		Dim ldAbPecuni As Double
		Dim sSQL As String = ""
		Dim sDtRetAfast As String = ""
		
		lAnoFech = ""
		lMesFech = ""
		
		' Every runtime error, including the deliberate Err.Raise(3), lands in FuncLeave, so the
		' caller sees False and lfLoading is cleared.
		On Error GoTo FuncLeave
		
		' This is the only check that returns directly instead of going through FuncLeave, so it
		' does not switch the tab.
		If txCausaResc.Text = "" Then
			llRetVal = CR77Lib.oErr.CR_Msg(166, vbCritical, "Crítica")
			lfPresetDeRescisao = False
			Exit Function
		End If
		
		
		If F_REM.F_rscMatricula = 0 Then
			llRetVal = CR77Lib.oErr.CR_Msg(247, vbCritical, "Crítica: Colaborador")
			GoTo FuncLeave
		End If
		
		
		' DT is filled by F_sGetDatasPess. The acquisition period ends one year after dtIniAqs,
		' and ldFimAqs later anchors the end of the due period.
		F_REM.F_sGetDatasPess(DT)
		ldInIAqs = DT.dtIniAqs
		ldFimAqs = VB6VariantMethods.DateAdd6("yyyy", 1, ldInIAqs)
		
		txAdmis.Text = VB6Methods.Format6(DT.dtAdmis, "dd/mm/yyyy", 0, 0)
		txIniAqs.Text = ldInIAqs
		
		If txAdmis.Text = "" Then
			llRetVal = CR77Lib.oErr.CR_Msg(247, vbCritical, "Crítica: Colaborador")
			GoTo FuncLeave
		End If
		
		If txIniAqs.Text = "" Then
			llRetVal = CR77Lib.oErr.CR_Msg(247, vbCritical, "Crítica: Colaborador")
			GoTo FuncLeave
		End If
		
		lfLoading = True
		
		'- Mostrar Rescisao Calculada na tela
		
		If chkAvisoPrevio.Value = 1 Then
			' Val of non-numeric text is 0 anyway, so both operands reject blank and text input.
			If VB6Methods.IsNumeric6(txDias.Text) = False Or Val(txDias.Text) = 0 Then
				llRetVal = CR77Lib.oErr.CR_Msg(24, vbCritical, "Crítica: Dias de Aviso")
				txDias.SetFocus()
				GoTo FuncLeave
			End If
			
			If VB6Methods.IsDate6(txDtIniAvi.FormattedText) = False Then
				llRetVal = CR77Lib.oErr.CR_Msg(22, vbCritical, "Crítica")
				txDtIniAvi.SetFocus()
				GoTo FuncLeave
			End If
			
			
			' A notice that starts before the admission date is rejected.
			If VB6VariantMethods.DateDiff6("d", txAdmis.Text, txDtIniAvi.FormattedText) < 0 Then
				llRetVal = CR77Lib.oErr.CR_Msg(158, vbCritical, "Crítica")
				txDtIniAvi.SetFocus()
				GoTo FuncLeave
			End If
			
			' With indemnified notice, termination and notice end fall on the notice start. With
			' worked notice, the end is start + days - 1; for example, 30 days from day 1 ends on
			' day 30, which also becomes the termination date.
			If chkAvisoInd.Value = 1 Then
				txDtResc.Text = txDtIniAvi.FormattedText
				txDtFimAvi.Text = txDtIniAvi.FormattedText
			Else
				txDtFimAvi.Text = VB6VariantMethods.DateAdd6("d", CDbl(txDias.Text) - 1, txDtIniAvi.FormattedText)
				txDtResc.Text = txDtFimAvi.FormattedText
			End If
		End If
		
		If VB6Methods.IsDate6(txDtResc.FormattedText) = False Then
			llRetVal = CR77Lib.oErr.CR_Msg(22, vbCritical, "Crítica")
			txDtResc.SetFocus()
			GoTo FuncLeave
		Else
			
			If VB6Methods.IsDate6(txDtIniAvi.FormattedText) Then
				' The stability check uses the notice start date when one is filled, and otherwise
				' the termination date.
				llRetVal = CR77Lib.oModObj.CR_fSePessTemEstab(DT.lCodPess, txDtIniAvi.FormattedText, sData)
			Else
				llRetVal = CR77Lib.oModObj.CR_fSePessTemEstab(DT.lCodPess, txDtResc.FormattedText, sData)
			End If
			
			' Codes 1 to 11 from CR_fSePessTemEstab map to stability reasons. Code 3 appends the
			' detail returned in sData, and code 11 uses sData as the whole text.
			If llRetVal = 1 Then
				sData2 = "Dirigente Sindical"
			ElseIf llRetVal = 2 Then 
				sData2 = "Integrante CIPA"
			ElseIf llRetVal = 3 Then 
				sData2 = "Afastamento (" & sData & ")"
			ElseIf llRetVal = 4 Then 
				sData2 = "Estabilidade I - Vias de Aposentadoria"
			ElseIf llRetVal = 5 Then 
				sData2 = "Estabilidade II - Vias de Aposentadoria"
			ElseIf llRetVal = 6 Then 
				sData2 = "Estabilidade I - Eleições Diretoria"
			ElseIf llRetVal = 7 Then 
				sData2 = "Estabilidade II - Eleições Diretoria"
			ElseIf llRetVal = 8 Then 
				sData2 = "Estabilidade I - Retorno Férias"
			ElseIf llRetVal = 9 Then 
				sData2 = "Estabilidade II - Retorno Férias"
			ElseIf llRetVal = 10 Then 
				sData2 = "Estabilidade  - Licença Casamento"
			ElseIf llRetVal = 11 Then 
				sData2 = sData
			End If
			
			' Any positive code asks the user with style 292 (Yes/No, question, second button
			' default). Only a result of 6 (Yes) continues, and -1 from the check aborts.
			If llRetVal >= 1 Then
				llRetVal = CR77Lib.oErr.CR_Msg(248, 292, "Crítica - " & sData2)

				If llRetVal = 6 Then
				Else
					GoTo FuncLeave
				End If
			ElseIf llRetVal = -1 Then
				GoTo FuncLeave
			End If
		End If
		
		' - Crítica para não permitir rescisão se funcionário tiver férias programadas
		If VB6Methods.IsDate6(txDtIniAvi.FormattedText) Then
			llRetVal = CR77Lib.oModObj.CR_fSePessTemFerias(DT.lCodPess, txDtIniAvi.FormattedText)
		Else
			llRetVal = CR77Lib.oModObj.CR_fSePessTemFerias(DT.lCodPess, txDtResc.FormattedText)
		End If
		
		' An employee still on vacation can be terminated if the user confirms.
		If llRetVal = 1 Then
			sData = "Colaborador ainda não retornou de férias! Continua?"
			If VB6Methods.MsgBox6(sData, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Aviso") <> MsgBoxResult.Yes Then
				GoTo FuncLeave
			End If
		End If
		
		llRetVal = CR77Lib.oModObj.CR_fSePessDeficFisico(DT.lCodPess)
		If llRetVal = 1 Then
			' Same Yes/No rule as the stability prompt: only 6 continues.
			llRetVal = CR77Lib.oErr.CR_Msg(565, 292, "Crítica")
			If llRetVal = 6 Then
			Else
				GoTo FuncLeave
			End If
		ElseIf llRetVal = - 1 Then 
			GoTo FuncLeave
		End If
		
		' For this customer ID, employees in a management position cannot be terminated at all.
		If CR77LibLogin.HSIS.CustomID = "CST0008" Then
			llRetVal = CR77Lib.oModObj.CR_fSePessChefe(DT.lCodPess)
			If llRetVal = 1 Then
				VB6Methods.MsgBox6("Colaborador ocupa cargo de chefia!", MsgBoxStyle.Critical, "Crítica")
				GoTo FuncLeave
			ElseIf llRetVal = - 1 Then 
				GoTo FuncLeave
			End If
		End If
		
		' The CCT stability check receives the end of the projected notice: termination + days - 1
		' when indemnified, otherwise the termination date. Its return value is not used here.
		If chkAvisoPrevio.Value = 1 Then
			If chkAvisoInd.Value = 1 Then
				' Projects the indemnified notice beyond the termination date.
				sFimUltAqs = VB6VariantMethods.DateAdd6("d", CDbl(txDias.Text) - 1, txDtResc.FormattedText)
			Else
				sFimUltAqs = txDtResc.FormattedText
			End If
			CR77Lib.oModObj.CR_f77SePessTemEstabilidadeCCT(DT.lCodPess, sFimUltAqs, CType(chkAvisoInd.Value, Short))
		End If
		' The payment date is optional, but when it is filled it must be a valid date.
		If (CRLib80.CRBiblioteca.GetTextBoxValue(txDtPagto) <> "") Then
			If (VB6Methods.IsDate6(txDtPagto.FormattedText) = False) Then
				llRetVal = CR77Lib.oErr.CR_Msg(22, 16, "Crítica")
				txDtPagto.SetFocus()
				GoTo FuncLeave
			End If
		End If

		' - Calcular Competência da Rescisão
		lAnoFech = CStr(Year(CDate(txDtResc.FormattedText)))
		' Competence is built as year followed by a two-digit month; for month 7 this gives
		' YYYY07, shown as YYYY/07.
		lMesFech = CStr(Month(CDate(txDtResc.FormattedText)))
		If VB6Methods.Len6(lMesFech) = 1 Then
			lMesFech = "0" & lMesFech
		End If
		lAnoFech = lAnoFech & lMesFech
		llCompetResc = CInt(lAnoFech)
		txCompetResc.Text = VB6Methods.Format6(llCompetResc, "####\/##", 0, 0)
		
		' - Calcular Avos Pagos / 13. Proporcional / Ferias Proporcionais
		
		' - Selecionar Ultimo Periodo Aquisitivo
		If CR77LibLogin.HSIS.CustomID = "CST1234XYZ" Then
			' Pushes 1 so that the loop block returns to the 13th-salary step instead of falling
			' through.
			nPosFase.Push(1)
			GoTo USANDOSUBIUMENTO
		Else

			' General path: the whole span from acquisition start to the effective end (projected
			' by notice days when indemnified) is converted to avos.
			sInIUltAqs = DT.dtIniAqs
			If chkAvisoInd.Value = 1 Then
				sFimUltAqs = VB6VariantMethods.DateAdd6("d", CDbl(txDias.Text) - 1, txDtResc.FormattedText)
			Else
				sFimUltAqs = txDtResc.FormattedText
			End If

			' Full months are counted between the month after the start and the month before the
			' end, plus one. Example: start on day 10 of month 1 and end on day 25 of month 6. The
			' inner range runs from month 2 to month 5, so DateDiff gives 3, and adding 1 gives 4.
			sInIUltAqs = VB6VariantMethods.DateAdd6("m", 1, sInIUltAqs)
			sFimUltAqs = VB6VariantMethods.DateAdd6("m", -1, sFimUltAqs)

			' - Numero de Meses
			nMeses = VB6VariantMethods.DateDiff6("m", sInIUltAqs, sFimUltAqs)
			nMeses = nMeses + 1
			' The start and end are reset to their true values before the leftover days are
			' measured.
			sInIUltAqs = DT.dtIniAqs
			If chkAvisoInd.Value = 1 Then
				sFimUltAqs = VB6VariantMethods.DateAdd6("d", CDbl(txDias.Text) - 1, txDtResc.FormattedText)
			Else
				sFimUltAqs = txDtResc.FormattedText
			End If
			' -1 means the span is shorter than about a month, so only days count. Values >= 0
			' measure the days from the same day in the month before the end. In the example: from
			' day 10 of month 5 to day 25 of month 6 is 47 days.
			Select Case nMeses
				Case -1
					lnDias = VB6VariantMethods.DateDiff6("d", sInIUltAqs, sFimUltAqs) + 1
					nMeses = 0

				Case Is >= 0

					sData = VB6VariantMethods.DateAdd6("m", -1, sFimUltAqs)
					lnDias = CR77Lib.oLib.CR_fUltimoDiaMes(CShort(Month(CDate(sData))), CShort(Year(CDate(sData))))
					' The start day is clamped to the length of that month; for example, a start
					' on day 31 becomes day 30 in a 30-day month.
					If DateAndTime.Day(CDate(sInIUltAqs)) > lnDias Then
						sInIUltAqs = VB6Methods.Format6(VB6Methods.Format6(lnDias, "0#") & "/" & VB6Methods.Format6(Month(CDate(sData)), "0#") & "/" & CStr(Year(CDate(sData))), "dd/mm/yyyy")
					Else
						sInIUltAqs = VB6Methods.Format6(VB6Methods.Format6(DateAndTime.Day(CDate(sInIUltAqs)), "0#") & "/" & VB6Methods.Format6(Month(CDate(sData)), "0#") & "/" & CStr(Year(CDate(sData))), "dd/mm/yyyy")
					End If
					lnDias = VB6VariantMethods.DateDiff6("d", sInIUltAqs, sFimUltAqs) + 1
				' Below -1 the end lies before the start, so nothing accrues.
				Case Else
					nMeses = 0
					lnDias = 0
			End Select
			' Over 30 leftover days adds a month, and that month's length is removed. In the
			' example, 47 - 31 = 16 days, so nMeses becomes 5. Then 16 >= 15 adds another, which
			' gives 6 avos.
			If lnDias > 30 Then
				nMeses = nMeses + 1
				lnDias = lnDias - CR77Lib.oLib.CR_fUltimoDiaMes(CShort(Month(CDate(sInIUltAqs))), CShort(Year(CDate(sInIUltAqs))))

			End If
			If lnDias >= 15 Then
				nMeses = nMeses + 1
			End If
			' Contract suspensions in the period subtract the avos reported by
			' CR_f77NroAvosPerdSuspContr.
			IdSuspContrato = CR77Lib.oModObj.CR_f77VerifSuspContr(DT.lCodPess, DT.dtIniAqs, sFimUltAqs)  ' retorna 1 se verdadeiro
			If IdSuspContrato = 1 Then
				nPerdAvosSusp = CR77Lib.oModObj.CR_f77NroAvosPerdSuspContr(DT.lCodPess, DT.dtIniAqs, sFimUltAqs)
			End If
			nMeses = nMeses - nPerdAvosSusp ' retira meses de perdas por suspensão contratual
			' Whole years go to FV and the remainder goes to FP; for example, 17 avos gives FV 12
			' and FP 5.
			nAvosFVenc = Fix(nMeses / 12)
			txAvosFV.Text = CStr(nAvosFVenc * 12)
			txAvosFP.Text = CStr(nMeses - CDbl(txAvosFV.Text))
			lbFerPaga = False
		End If
		' Latest acquisition history row first, so the checks below read the most recent period.
		sSQL = "SELECT * FROM HIST_FERIAS_AQS"
		sSQL = sSQL & " WHERE hfaCodPessoa=" & CStr(DT.lCodPess)
		sSQL = sSQL & " ORDER BY hfaInicPerAquisitivo DESC"
		rsPHist = CR77LibLogin.HSIS.BDConexao.Execute(sSQL, , 0)
		If Not rsPHist.EOF Then
			' Vacation counts as already paid only when the latest period does not span exactly
			' one year minus a day, and it starts on the current acquisition start, and some
			' enjoyment row exists.
			If (VB6Methods.CDate6(VB6VariantMethods.DateAdd6("d", -1, VB6VariantMethods.DateAdd6("yyyy", 1, rsPHist.Fields("hfaInicPerAquisitivo").Value))) <> rsPHist.Fields("hfaFimPerAquisitivo").Value) And (VB6Methods.CDate6(DT.dtIniAqs) = rsPHist.Fields("hfaInicPerAquisitivo").Value) Then
				'implementei abaixo gozado
				sSQL = "SELECT * FROM HIST_FERIAS_GOZO"
				sSQL = sSQL & " WHERE hfgCodPessoa=" & CStr(DT.lCodPess)
				sSQL = sSQL & " ORDER BY hfgInicPerAquisitivo DESC, hfgNroPeriodoGozo DESC"
				rsEHist = CR77LibLogin.HSIS.BDConexao.Execute(sSQL, , 0)
				If Not rsEHist.EOF Then
					lbFerPaga = True
				End If
			End If
		End If
		If lbFerPaga = True Then
			' Days become avos at 2.5 days each (30 / 12). With a cash bonus, the days enjoyed are
			' scaled by 3/2 first; for example, 20 days gives 30 / 2.5 = 12. The balance days are
			' then added in avos.
			If rsEHist.Fields("hfgAbonoPecuniario").Value = 0 Then
				ldAbPecuni = (rsEHist.Fields("hfgDiasGozados").Value / 2.5) + (CR77Lib.oLib.CR_fFormataValor(rsPHist.Fields("hfaDiasSaldo").Value) / 2.5)
			Else
				ldAbPecuni = Fix((rsEHist.Fields("hfgDiasGozados").Value / 2) * 3 / 2.5) + (CR77Lib.oLib.CR_fFormataValor(rsPHist.Fields("hfaDiasSaldo").Value) / 2.5)
			End If
			' With no due avos, FP becomes Fix(ab + 1) - FP when the paid avos exceed FP. For
			' example, 7.2 and 5 give 8 - 5 = 3; otherwise the whole paid avos are subtracted.
			' With due avos present, FV is set to the paid avos and FP keeps the rest of the
			' total.
			If CDbl(txAvosFV.Text) = 0 Then
				If ldAbPecuni > CDbl(txAvosFP.Text) Then
					txAvosFP.Text = Fix(ldAbPecuni + 1) - Fix(txAvosFP.Text)
					txAvosFV.Text = 0
				Else
					txAvosFP.Text = Fix(txAvosFP.Text) - Fix(ldAbPecuni)
					txAvosFV.Text = 0
				End If
			Else
				txAvosFP.Text = Val(txAvosFV.Text) + Val(txAvosFP.Text) - ldAbPecuni
				txAvosFV.Text = ldAbPecuni
			End If
		Else
			lbFerPaga = False
		End If
		' rsPHist is always open at this point, but rsEHist is only set when the history check
		' ran.
		rsPHist.Close()
		If Not rsEHist Is Nothing Then rsEHist.Close()

		' - ANALISAR CASO DE PERDA DE PERIODO AQUISITIVO (PERCEBIDO RELATÓRIO DE HOLERITES)
		If F_REM.F_Opcoes.DeducPAFeriasPerdido And (lbFerPaga = False) Then
			' - Avalia de o Colaborador tem um ou mais periodos em Perdido por Afastamento
			nAfastCount = 0
			' nAfastVenc collects the lost due avos, 12 per lost year, and nAfastCount flags a
			' lost proportional period.
			nAfastVenc = 0
			sDtRetAfast = ""

			If txAvosFV.Text <> 0 Then
				sDtIniPer = DT.dtIniAqs
				' One pass per full due year. Each period runs from its start to one year later
				' minus a day. A suspension moves the end to the return date given by
				' CR_f77DeterFimPerAqs, and the next period starts on the day after.
				For nI1 = 1 To Math.Round(CDbl(txAvosFV.Text) / 12)
					sDtFimPer = VB6VariantMethods.DateAdd6("yyyy", 1, sDtIniPer)
					sDtFimPer = VB6VariantMethods.DateAdd6("d", -1, sDtFimPer)

					IdSuspContrato = CR77Lib.oModObj.CR_f77VerifSuspContr(DT.lCodPess, sDtIniPer, sDtFimPer)
					If IdSuspContrato = 1 Then
						llRetVal = CR77Lib.oModObj.CR_f77DeterFimPerAqs(DT.lCodPess, sDtIniPer, sDtFimPer, sDtRetAfast)
						sDtFimPer = sDtRetAfast
					End If

					' A result above 180 for the period forfeits that year's 12 avos.
					If CR77Lib.oModObj.CR_f760047(DT.lCodPess, sDtIniPer, sDtFimPer, 1) > 180 Then
						nAfastVenc = nAfastVenc + 12
					End If
					sDtIniPer = VB6VariantMethods.DateAdd6("d", 1, sDtFimPer)
				Next nI1
			End If
			If txAvosFP.Text <> 0 Then
				' The proportional period starts after the last return date when the due loop
				' found a suspension. Otherwise it starts FV months after the acquisition start,
				' and it is checked over a full year from there.
				If (txAvosFV.Text <> 0) And (IdSuspContrato = 1) And (sDtRetAfast <> "") Then
					sDtIniPer = VB6VariantMethods.DateAdd6("d", 1, sDtRetAfast)
				Else
					sDtIniPer = VB6VariantMethods.DateAdd6("m", Convert.ToDouble(txAvosFV.Text), DT.dtIniAqs)
				End If
				sDtFimPer = VB6VariantMethods.DateAdd6("yyyy", 1, sDtIniPer)
				sDtFimPer = VB6VariantMethods.DateAdd6("d", -1, sDtFimPer)
				If CR77Lib.oModObj.CR_f760047(DT.lCodPess, sDtIniPer, sDtFimPer, 1) > 180 Then
					nAfastCount = nAfastCount + 1
				End If
			End If

			If nAfastVenc <> 0 Or nAfastCount <> 0 Then
				VB6Methods.MsgBox6("Colaborador com perda de férias em função de afastamentos superiores a 180 dias!", MsgBoxStyle.Critical, "Crítica")
			End If

			' - reduz os avos
			txAvosFV.Text = txAvosFV.Text - nAfastVenc
			' A loss in the proportional period zeroes FP entirely, while the due avos only lose
			' the forfeited years.
			If txAvosFV.Text < 0 Then txAvosFV.Text = 0
			If nAfastCount <> 0 Then
				txAvosFP.Text = 0
			End If
		End If
		
		' - Agrega Dias Adicionais de FÉrias Junto com estes
		If (F_REM.F_fBuscaHistAqs(DT.lCodPess) And (lbFerPaga = False) = True) Then
			' Applies only when HPA refers to the same acquisition start. dDirMax - Saldo / 2.5 is
			' what was already enjoyed. For example, DirMax 30 and Saldo 10 give 12 - 4 = 8 avos
			' removed from FV.
			If DT.dtIniAqs = CR77Lib.HPA.dtIniAqs Then
				dDirMax = CR77Lib.HPA.DirMax / 2.5
				
				txAvosFV.Text = VB6Methods.Format6(CDbl(txAvosFV.Text) - (dDirMax - (CR77Lib.HPA.Saldo / 2.5)), "#0.0")
				
				' - Tirar o Abono Pecuniario
				txAvosFV.Text = VB6Methods.Format6(CDbl(txAvosFV.Text) - (CR77Lib.HPA.Antecip / 2.5), "#0.0")
				' A negative FV after the advance is deducted spills into FP, and FP is then
				' floored at zero.
				If CDbl(txAvosFV.Text) < 0 Then
					txAvosFP.Text = VB6Methods.Format6(CDbl(txAvosFP.Text) + CDbl(txAvosFV.Text), "#0.0")
					txAvosFV.Text = CStr(0)
				End If
				' - Nao aceita avos negativo
				If CDbl(txAvosFP.Text) < 0 Then
					txAvosFP.Text = CStr(0)
				End If
			End If
		End If
		
		' - Avaliacao dos Diretos de Ferias
		If CDbl(txAvosFV.Text) > 0 And (lbFerPaga = False) Then
			' Beyond 12 due avos, each full extra year pushes the end of the due period one year
			' past ldFimAqs; for example, FV 24 gives 1 extra year. The day before is then used as
			' the last day.
			If CDbl(txAvosFV.Text) > 12 Then
				dPeriodos = Fix((CDbl(txAvosFV.Text) - 12) / 12)
				sFimAquis = VB6VariantMethods.DateAdd6("yyyy", dPeriodos, ldFimAqs)
			Else
				sFimAquis = ldFimAqs
			End If
			
			sFimAquis = VB6VariantMethods.DateAdd6("d", -1, sFimAquis)
			
			IdSuspContrato = CR77Lib.oModObj.CR_f77VerifSuspContr(DT.lCodPess, DT.dtIniAqs, sFimAquis)
			' A suspension moves the end of the due period to the return-from-absence date before
			' fAvalDireito evaluates the absences.
			If IdSuspContrato = 1 Then
				llRetVal = CR77Lib.oModObj.CR_f77DeterFimPerAqs(DT.lCodPess, DT.dtIniAqs, sFimAquis, sDtRetAfast)
				sFimAquis = sDtRetAfast
			End If
			
			txFaltasFV.Text = fAvalDireito(1, CDbl(txAvosFV.Text), sFimAquis, DT.dtIniAqs)
		End If
		
		' - Avaliacao dos Diretos de Ferias
		If CDbl(txAvosFP.Text) > 0 Then
			
			' The proportional range starts on the day after the due period when one was
			' evaluated, and otherwise at the acquisition start. IdSuspContrato is refreshed for
			' that range just before fAvalDireito is called.
			If sFimAquis <> "" Then
				IdSuspContrato = CR77Lib.oModObj.CR_f77VerifSuspContr(DT.lCodPess, VB6VariantMethods.DateAdd6("d", 1, sFimAquis), sFimUltAqs)
				txFaltasFP.Text = fAvalDireito(2, CDbl(txAvosFP.Text), sFimUltAqs, VB6VariantMethods.DateAdd6("d", 1, sFimAquis))
			Else
				IdSuspContrato = CR77Lib.oModObj.CR_f77VerifSuspContr(DT.lCodPess, DT.dtIniAqs, sFimUltAqs)
				txFaltasFP.Text = fAvalDireito(2, CDbl(txAvosFP.Text), sFimUltAqs, DT.dtIniAqs)
			End If
		End If
		
		' - Calcular Avos de 13. Proporcional
NAORECALCULARFALTASEFERIAS:
		' 13th-salary avos count from 1 January of the notice start year, or of the termination
		' year when there is no notice, but never from before admission.
		If chkAvisoPrevio.Value = 1 Then
			sInIUltAqs = VB6Methods.Format6("01/01/" & CStr(Year(CDate(txDtIniAvi.FormattedText))), "dd/mm/yyyy")
		Else
			sInIUltAqs = VB6Methods.Format6("01/01/" & CStr(Year(CDate(txDtResc.FormattedText))), "dd/mm/yyyy")
		End If
		
		' avaliar caso de mudança de ano e segundo ano... tratamento da competencia 13. salario e Aq 13. salario
		If VB6VariantMethods.DateDiff6("d", DT.dtAdmis, sInIUltAqs) < 0 Then
			sInIUltAqs = DT.dtAdmis
		End If
		
		' - Considera dia de Aviso
		If chkAvisoInd.Value = 1 Then
			' Indemnified notice that starts on the termination day is projected by the full day
			' count; otherwise it is projected by days - 1.
			If txDtResc.FormattedText = txDtIniAvi.FormattedText Then
				sFimUltAqs = VB6VariantMethods.DateAdd6("d", CDbl(txDias.Text) - 0, txDtResc.FormattedText)
			Else
				sFimUltAqs = VB6VariantMethods.DateAdd6("d", CDbl(txDias.Text) - 1, txDtResc.FormattedText)
			End If
		Else
			sFimUltAqs = txDtResc.FormattedText
		End If
		
		' Same month-counting scheme as the vacation avos. For example, day 1 of month 1 to day 20
		' of month 6 gives 3 + 1 = 4. The first month has 31 days (>= 15), so nMeses becomes 5,
		' and ending on day 20 (>= 15) makes it 6.
		nMeses = VB6VariantMethods.DateDiff6("m", VB6VariantMethods.DateAdd6("m", 1, sInIUltAqs), VB6VariantMethods.DateAdd6("m", -1, sFimUltAqs))
		nMeses = nMeses + 1
		If nMeses < 0 Then nMeses = 0
		
		If Month(CDate(sInIUltAqs)) = Month(CDate(sFimUltAqs)) And Year(CDate(sInIUltAqs)) = Year(CDate(sFimUltAqs)) Then
			' Within a single month only the days count; for example, days 1 to 20 give 20, which
			' makes one avo after the clamp to 0 above.
			lnDias = DateAndTime.Day(CDate(sFimUltAqs)) - DateAndTime.Day(CDate(sInIUltAqs)) + 1
			If lnDias > 30 Then
				nMeses = nMeses + 1
				lnDias = lnDias - 30
			End If
			If lnDias > 30 Then
				nMeses = nMeses + 1
				lnDias = lnDias - 30
			End If
			If lnDias >= 15 Then
				nMeses = nMeses + 1
			End If
		Else
			lnDias = CR77Lib.oLib.CR_fUltimoDiaMes(CShort(Month(CDate(sInIUltAqs))), CShort(Year(CDate(sInIUltAqs))))
			lDiaMes = lnDias - DateAndTime.Day(CDate(sInIUltAqs)) + 1
			If lDiaMes >= 15 Then
				nMeses = nMeses + 1
			End If
			lDiaMes = DateAndTime.Day(CDate(sFimUltAqs))
			' lDiaMes is a day of the month, so only day 31 exceeds 30.
			If lDiaMes > 30 Then
				nMeses = nMeses + 1
				lDiaMes = lDiaMes - 30
			End If
			If lDiaMes > 30 Then
				nMeses = nMeses + 1
				lDiaMes = lDiaMes - 30
			End If
			If lDiaMes >= 15 Then
				nMeses = nMeses + 1
			End If
		End If
		
		nAvosZerados = 0
		
		' When CR_fAvosAfastamento fails, the 13th avos are set to 0. Otherwise its absence avos
		' are subtracted, flooring at 0.
		If CR77Lib.oFAD.CR_fAvosAfastamento(DT.lCodPess, sInIUltAqs, sFimUltAqs, nAvAfast, nAvosZerados) Then
			nMeses = nMeses - nAvAfast
			If nMeses < 0 Then
				nMeses = 0
			End If
			
			If nMeses > 0 Then
				If chkAvisoPrevio.Value = 1 Then
					' The competence range runs from month 01 to month 12 of the year,
					' concatenated as text and stored as Integer.
					lMesIniComp = CStr(Year(CDate(txDtIniAvi.FormattedText))) & "01"
					lMesFimComp = CStr(Year(CDate(txDtIniAvi.FormattedText))) & "12"
					nMesFimAux = Month(CDate(txDtIniAvi.FormattedText))
				Else
					lMesIniComp = CStr(Year(CDate(txDtResc.FormattedText))) & "01"
					lMesFimComp = CStr(Year(CDate(txDtResc.FormattedText))) & "12"
					nMesFimAux = Month(CDate(txDtResc.FormattedText))
				End If
				
				' If a 13th-salary payment already exists and the notice reaches into the next
				' year, the user may accept the avos of that new year. Otherwise the user may zero
				' them. A No answer keeps the computed value.
				If F_Main.oREMObj.REM_fTemCalculo(CR77Lib.P_EmpTpFolha, DT.lCodPess, lMesIniComp, 4, 2, lMesFimComp) Then
					sData = "Detectado pagamento de 13. Salario."
					If chkAvisoPrevio.Value = 1 And Year(CDate(sFimUltAqs)) > Year(CDate(sInIUltAqs)) Then
						llRetVal = CR77Lib.oModObj.CR_f77GetAvosEntreDatas(VB6Methods.Format6("01/01/" & CStr(Year(CDate(sFimUltAqs))), "dd/mm/yyyy"), sFimUltAqs)
						sData = sData & " Em função do aviso prévio será gerado " & CStr(llRetVal) & " avo(s) de 13. Salário! Confirma?"
						If VB6Methods.MsgBox6(sData, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Aviso") = MsgBoxResult.Yes Then
							nMeses = llRetVal
						End If
					Else
						sData = sData & " Avos de 13. Salário serão zerados! Confirma?"
						If VB6Methods.MsgBox6(sData, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Aviso") = MsgBoxResult.Yes Then
							nMeses = 0
						End If
					End If
				End If
			End If
			
			txAvos13.Text = CStr(nMeses)
		Else
			txAvos13.Text = CStr(0)
		End If
		
		
		' - Considera dia de Aviso
		If chkAvisoInd.Value = 1 Then
			sFimUltAqs = VB6VariantMethods.DateAdd6("d", CDbl(txDias.Text) - 1, txDtResc.FormattedText)
		Else
			sFimUltAqs = txDtResc.FormattedText
		End If
		' Service time is the whole months from admission to the effective end, plus one when the
		' termination day is at least 15 days past the admission day. The admission day is clamped
		' to the termination month's length.
		nMeses = VB6VariantMethods.DateDiff6("m", DT.dtAdmis, sFimUltAqs)
		If nMeses < 0 Then
			nMeses = 0
		End If
		lDiaMes = DateAndTime.Day(CDate(DT.dtAdmis))
		If lDiaMes > CR77Lib.oLib.CR_fUltimoDiaMes(CShort(Month(CDate(txDtResc.FormattedText))), CShort(Year(CDate(txDtResc.FormattedText)))) Then
			lDiaMes = CR77Lib.oLib.CR_fUltimoDiaMes(CShort(Month(CDate(txDtResc.FormattedText))), CShort(Year(CDate(txDtResc.FormattedText))))
		End If
		lnDias = DateAndTime.Day(CDate(txDtResc.FormattedText)) - lDiaMes
		If lnDias >= 15 Then
			nMeses = nMeses + 1
		End If
		txTServico.Text = CStr(nMeses)
		
		
		' Days to contract end use dtTCtr when it is not yet past, and otherwise dtTProCtr. If
		' both dates are past or empty, the value stays 0.
		nVDTTC = 0
		txDiasFimCtr.Text = CStr(nVDTTC)
		
		If DT.dtTCtr <> "" Then
			nVDTTC = VB6VariantMethods.DateDiff6("d", txDtResc.FormattedText, DT.dtTCtr)
			If nVDTTC >= 0 Then
				txDiasFimCtr.Text = CStr(nVDTTC)
			Else
				If DT.dtTProCtr <> "" Then
					nVDTTC = VB6VariantMethods.DateDiff6("d", txDtResc.FormattedText, DT.dtTProCtr)
					If nVDTTC >= 0 Then
						txDiasFimCtr.Text = CStr(nVDTTC)
					End If
				End If
			End If
		ElseIf DT.dtTProCtr <> "" Then 
			nVDTTC = VB6VariantMethods.DateDiff6("d", txDtResc.FormattedText, DT.dtTProCtr)
			If nVDTTC >= 0 Then
				txDiasFimCtr.Text = CStr(nVDTTC)
			End If
		End If
		
		' Weekday captions for the four dates shown on the form.
		lblDiaSemIni.Caption = CR77Lib.oModObj.CR_f76GetDiaSemana(CR77Lib.P_EmpHorar, txDtIniAvi.FormattedText, DT.lCodPess)
		lblDiaSemFim.Caption = CR77Lib.oModObj.CR_f76GetDiaSemana(CR77Lib.P_EmpHorar, txDtFimAvi.FormattedText, DT.lCodPess)
		lblDiaSemPag.Caption = CR77Lib.oModObj.CR_f76GetDiaSemana(CR77Lib.P_EmpHorar, txDtPagto.FormattedText, DT.lCodPess)
		lblDiaSemRes.Caption = CR77Lib.oModObj.CR_f76GetDiaSemana(CR77Lib.P_EmpHorar, txDtResc.FormattedText, DT.lCodPess)
		
		' - Ajuste do Studio
		If lfModoEdicao = 2 Then
			' In edit mode 2, the current notice and termination values are compared with the
			' saved oSelRsc. sInIUltAqs is reused here to hold the notice end.
			If VB6Methods.IsDate6(txDtIniAvi.FormattedText) Then
				sConteudo = VB6Methods.CDate6(txDtIniAvi.FormattedText)
			Else
				sConteudo = ""
			End If
			If VB6Methods.IsDate6(txDtFimAvi.FormattedText) Then
				sInIUltAqs = VB6Methods.CDate6(txDtFimAvi.FormattedText)
			Else
				sInIUltAqs = ""
			End If

			' AndAlso keeps the calculation lookup from running unless some field changed; if a
			' termination calculation exists, the user may abort.
			If ((oSelRsc.InicAvisoPrevio <> sConteudo) Or (oSelRsc.FimAvisoPrevio <> sInIUltAqs) Or _
			   (oSelRsc.NroDiasAviso <> Val(txDias.Text)) Or (CDate(oSelRsc.DataRescisao) <> VB6Methods.CDate6(txDtResc.FormattedText)) Or (oSelRsc.AvisoIndenizado <> chkAvisoInd.Value) Or _
			   (oSelRsc.CausaRescisao <> txCausaResc.Text)) AndAlso F_Main.oREMObj.REM_fTemCalculoRescisao(CR77Lib.P_EmpTpFolha, DT.lCodPess, 2, nCodRes11) Then
				sData = "Já existe um cálculo de rescisão, a alteração de qualquer dado da rescisão poderá estabelecer"
				sData = sData & " um conflito entre programação e cálculo. O ideal é interromper a edição e cancelar o cálculo"
				sData = sData & " de rescisão antes de retornar à edição desta programação. Interrompe Processo?"
				If VB6Methods.MsgBox6(sData, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Alteração Dados Rescisão") = MsgBoxResult.Yes Then
					GoTo FuncLeave
				End If
			End If
		End If
		' Both exits clear lfLoading.
		lfPresetDeRescisao = True
		lfLoading = False
		
		Exit Function
		
' Single failure exit: releases whatever recordsets were opened and shows tab 1.
FuncLeave: 
		CR77Lib.CR_ReleaseObject(rsPHist)
		CR77Lib.CR_ReleaseObject(rsEHist)
		SSTab1.Tab = 1
		lfPresetDeRescisao = False
		lfLoading = False
		
		Exit Function
		
		'''''''''''''''''''''''''INICIO DA SUB ROTINA USANDOSUBIUMENTO''''''''''''''''''''''
USANDOSUBIUMENTO:
		' The loop block starts here and is reached only by GoTo. sDtLimite is the effective end,
		' projected by days - 1 when the notice is indemnified.
		sInIUltAqs = DT.dtIniAqs
		If chkAvisoInd.Value = 1 Then
			sDtLimite = VB6VariantMethods.DateAdd6("d", CDbl(txDias.Text) - 1, txDtResc.FormattedText)
		Else
			sDtLimite = txDtResc.FormattedText
		End If
		
		' - Iniciar Variáveis
		nMesesPerFV = 0
		nMesesPerFP = 0
		nMesesFV = 0
		nMesesFP = 0
		lnPerdFV = 0
		lnPerdFP = 0
		lnDiasFV = 0
		lnDiasFP = 0
		
		' - Loop para apurar múltiplos periodos aquisitivos
		sIniPerAqs = sInIUltAqs
		sFimPerAqs = VB6VariantMethods.DateAdd6("yyyy", 1, sIniPerAqs)
		sFimPerAqs = VB6VariantMethods.DateAdd6("d", -1, sFimPerAqs)
		' One pass per acquisition year while its start is not after the limit. A year that ends
		' by the limit counts as due (inevitavel), and the last partial year is cut at the limit
		' and counts as proportional.
		While (VB6VariantMethods.DateDiff6("d", sIniPerAqs, sDtLimite) >= 0)
			'- Essa rotina é baseada em múltiplos períodos

			If VB6VariantMethods.DateDiff6("d", sFimPerAqs, sDtLimite) >= 0 Then
				inevitavel = True
			Else
				inevitavel = False
				sFimPerAqs = sDtLimite
			End If

			' Same month and leftover-day counting as the general path, applied to this one
			' period.
			sInIUltAqs = VB6VariantMethods.DateAdd6("m", 1, sIniPerAqs)
			sFimUltAqs = VB6VariantMethods.DateAdd6("m", -1, sFimPerAqs)
			' - Numero de Meses
			nMeses = VB6VariantMethods.DateDiff6("m", sInIUltAqs, sFimUltAqs)
			nMeses = nMeses + 1
			sInIUltAqs = sIniPerAqs
			sFimUltAqs = sFimPerAqs
			Select Case nMeses
				Case -1
					lnDias = VB6VariantMethods.DateDiff6("d", sInIUltAqs, sFimUltAqs) + 1
					nMeses = 0
				Case Is >= 0
					sData = VB6VariantMethods.DateAdd6("m", -1, sFimUltAqs)
					lnDias = CR77Lib.oLib.CR_fUltimoDiaMes(CShort(Month(CDate(sData))), CShort(Year(CDate(sData))))
					If DateAndTime.Day(CDate(sInIUltAqs)) > lnDias Then
						sInIUltAqs = VB6Methods.Format6(VB6Methods.Format6(lnDias, "0#") & "/" & VB6Methods.Format6(Month(CDate(sData)), "0#") & "/" & CStr(Year(CDate(sData))), "dd/mm/yyyy")
					Else
						sInIUltAqs = VB6Methods.Format6(VB6Methods.Format6(DateAndTime.Day(CDate(sInIUltAqs)), "0#") & "/" & VB6Methods.Format6(Month(CDate(sData)), "0#") & "/" & CStr(Year(CDate(sData))), "dd/mm/yyyy")
					End If
					lnDias = VB6VariantMethods.DateDiff6("d", sInIUltAqs, sFimUltAqs) + 1
				Case Else
					nMeses = 0
					lnDias = 0
			End Select
			If lnDias > 30 Then
				nMeses = nMeses + 1
				lnDias = lnDias - CR77Lib.oLib.CR_fUltimoDiaMes(CShort(Month(CDate(sInIUltAqs))), CShort(Year(CDate(sInIUltAqs))))
			End If
			If lnDias >= 15 Then
				nMeses = nMeses + 1
			End If
			
			If inevitavel Then
				nMesesPerFV = nMeses
				nMesesPerFP = 0
			Else
				nMesesPerFP = nMeses
				nMesesPerFV = 0
			End If
			
			' When a period exceeds 180, its avos are zeroed and the loss message is shown.
			' Otherwise fAvalDireito gives the deduction days, read with Val. Only a lost due
			' period records its return date.
			If F_REM.F_Opcoes.DeducPAFeriasPerdido Then
				llPerdFV = 0
				llPerdFP = 0
				lnPerdFV = 0
				lnPerdFP = 0

				If nMesesPerFV <> 0 Then
					If CR77Lib.oModObj.CR_f760047(DT.lCodPess, sIniPerAqs, sFimPerAqs, 1) > 180 Then
						llPerdFV = 1
						CR77Lib.oModObj.CR_f76GetDtRetornoAfast(DT.lCodPess, sIniPerAqs, sFimPerAqs, sDtRetAfastPer)
					End If

					If llPerdFV <> 0 Then
						nMesesPerFV = 0
						VB6Methods.MsgBox6("Colaborador com perda de férias em função de afastamentos superiores a 180 dias!", MsgBoxStyle.Critical, "Crítica")
					ElseIf nMesesPerFV > 0 Then
						lnPerdFV = Val(fAvalDireito(1, nMesesPerFV, sFimPerAqs, ""))
					End If
				End If

				If nMesesPerFP <> 0 Then
					If CR77Lib.oModObj.CR_f760047(DT.lCodPess, sIniPerAqs, sFimPerAqs, 1) > 180 Then
						llPerdFP = 1
					End If

					If llPerdFP <> 0 Then
						nMesesPerFP = 0
						VB6Methods.MsgBox6("Colaborador com perda de férias em função de afastamentos superiores a 180 dias!", MsgBoxStyle.Critical, "Crítica")
					ElseIf nMesesPerFP > 0 Then
						lnPerdFP = Val(fAvalDireito(2, nMesesPerFP, sFimPerAqs, ""))
					End If
				End If
			End If
			' - Totalizando as Variáveis de Retorno
			If inevitavel Then
				nMesesFV = nMesesFV + nMesesPerFV
				lnDiasFV = lnDiasFV + lnPerdFV
			Else
				nMesesFP = nMesesFP + nMesesPerFP
				lnDiasFP = lnDiasFP + lnPerdFP
			End If
			' - Avaliando Perda de Período Aquisitivo
			If llPerdFV <> 0 And VB6Methods.IsDate6(sDtRetAfastPer) Then
				sIniPerAqs = VB6VariantMethods.DateAdd6("d", 1, sDtRetAfastPer)
				sFimPerAqs = VB6VariantMethods.DateAdd6("yyyy", 1, sIniPerAqs)
				sFimPerAqs = VB6VariantMethods.DateAdd6("d", -1, sFimPerAqs)
			Else
				sIniPerAqs = VB6VariantMethods.DateAdd6("d", 1, sFimPerAqs)
				sFimPerAqs = VB6VariantMethods.DateAdd6("yyyy", 1, sIniPerAqs)
				sFimPerAqs = VB6VariantMethods.DateAdd6("d", -1, sFimPerAqs)
			End If

		End While
		
		' The loop totals replace FV, FP and the deduction-day fields directly.
		txAvosFV.Text = CStr(nMesesFV)
		txAvosFP.Text = CStr(nMesesFP)
		txFaltasFV.Text = CStr(lnDiasFV)
		txFaltasFP.Text = CStr(lnDiasFP)
		' An empty stack raises error 3, which the On Error handler routes to FuncLeave.
		If nPosFase.Count() = 0 Then
			Err.Raise(3)
		End If
		' Marker 1 resumes at the 13th-salary step, skipping the history, lost-period and rights
		' evaluation of the general path.
		If nPosFase.Pop() = 1 Then
			GoTo NAORECALCULARFALTASEFERIAS
		End If
		'''''''''''''''''''''''''FIM DA SUB ROTINA USANDOSUBIUMENTO '''''''''''''''''''''''''''
	End Function
End Class
