' Builds and runs the bank payment report. sImprime validates the optional payment date range,
' then takes one of two paths depending on the active tab of SSTab3. On tab 1 it gathers branch,
' allocation and person-type selections and a bank group, and composes a record-selection formula
' over FICHAFINANC_HEADER. Otherwise it collects the chosen bank or bank/agency codes into
' vtBancos, and in bank mode 1 it first rebuilds COMP_CED_BCOCX from the payroll's net-pay rows
' before composing its own formula. Both paths then set the report formulas, choose the report
' file, log the main report and each subreport on to the database and run it; runtime errors go to
' the shared handler.
Option Strict Off
Option Explicit On

Imports ConsigaLinx.API
Imports VB = Microsoft.VisualBasic
Partial Friend Class f76RelBancImpNew
	Inherits VBLibrary.VB6Form
	
	Private Sub sImprime()
		' UPGRADE_NOTE: wQuebra foi atualizada para wQuebra_Renamed. Clique aqui para obter mais informações: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="A9E4979A-37FA-4718-9994-97DD76ED70A7"'
		Dim wQuebra_Renamed, i, iLin, iPos, iRubrLiquido As Short
		Dim sBcoAg As String = ""
		' UPGRADE_NOTE: sCodBanco foi atualizada para sCodBanco_Renamed. Clique aqui para obter mais informações: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="A9E4979A-37FA-4718-9994-97DD76ED70A7"'
		Dim sCodBanco_Renamed As String = ""
		' The dates stay as the raw text of the two boxes and are set only after both pass
		' IsDate6; they are read later only under that same condition, so the Nothing value is
		' never converted.
		Dim vDataInicio As Object = Nothing
		Dim vDataFinal As Object = Nothing
		Dim sCrit As String = ""
		Dim vSubRel As String = ""
		Dim iSubRel As Short
		Dim vRestricao As String = ""
		
		' From here any runtime error jumps to TrataErro, which reports it and resumes at
		' TerminaImp so the cursor is reset.
		On Error GoTo TrataErro
		
		' ** Consiste Datas para Relatorio por Forma de Pagto **
		If (CR77Lib.PC_iTipoFlCalc = 2 Or CR77Lib.PC_iTipoFlCalc = 3) And opSelDatas(0).Value = True Then
			' The range is checked only when the calculation type is 2 or 3 and the first date
			' option is chosen; an invalid box gets the message and focus, and the print ends
			' before the hourglass is set, so no cursor reset is needed.
			If Not VBLibrary.VB6Methods.IsDate6(txeDataInicio.Text) Then
				Call CR77Lib.oErr.CR_Msg(22, 64, "Crítica")
				txeDataInicio.SetFocus()
				Exit Sub
			Else
				If Not VBLibrary.VB6Methods.IsDate6(txeDataFinal.Text) Then
					Call CR77Lib.oErr.CR_Msg(22, 64, "Crítica")
					txeDataFinal.SetFocus()
					Exit Sub
				Else
					vDataInicio = txeDataInicio.Text
					vDataFinal = txeDataFinal.Text
				End If
			End If
		End If
		
		' On tab 1 the three selection routines run before the group check, and a blank bank group
		' stops the print with focus moved to cmdPLst(4).
		If SSTab3.Tab = 1 Then
			Call fSelFilial()
			Call fSelLotacao()
			Call fSelTpPess()
			If Trim(txGrupoBancos.Text) = "" Then
				Call CR77Lib.oErr.CR_Msg(24, 64, "Crítica")
				cmdPLst(4).SetFocus()
				Exit Sub
			End If
		End If
		
		' *** Parametros Global ***
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
		
		' *** Procedimento que Inicializa Variaveis ***
		CR77LibRelats.CR_s77SetRPreviewDim(Report1, Me.Caption)
		' Clearing SubreportToChange makes the logon and formulas below apply to the main report
		' rather than to the last subreport set by the logon loop of an earlier print.
		Report1.SubreportToChange = ""
		
		' *** Selecao de Mes e Arquivo de Pagto p/Banco ***
		If SSTab3.Tab = 1 Then
			Report1.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)
			If chkEmissaoGeral.Value = System.Windows.Forms.CheckState.Unchecked Then
				' With general emission unchecked the formula opens with the company clause;
				' otherwise sCrit is still empty and the competence clause opens it, which is why
				' that clause carries no leading AND.
				sCrit = "{FICHAFINANC_HEADER.fihCodEmpresa} = '" & CR77LibLogin.HSIS.CodEmpresa & "' AND"
			End If
			sCrit = sCrit & "  {FICHAFINANC_HEADER.fihDataCompet} =" & CR77Lib.PC_lCompetencia
			sCrit = sCrit & " and {FICHAFINANC_HEADER.fihTipoFolhaSecund} = '" & CR77Lib.PC_sTpFolha & "'  "
			If CR77Lib.PC_iFolhaComplem = 4 Then
				' When the complementary flag is 4 the start of validity must match exactly; any
				' other value accepts every start on or after PC_dDtIniVig. Dates are written as
				' Date(year,month,day) so the formula does not depend on the text format of the
				' date.
				sCrit = sCrit & " and {FICHAFINANC_HEADER.fihDtInicVigencia} = Date(" & Year(CR77Lib.PC_dDtIniVig) & "," & Month(CR77Lib.PC_dDtIniVig) & "," & VB.Day(CR77Lib.PC_dDtIniVig) & ") "
			Else
				sCrit = sCrit & " and {FICHAFINANC_HEADER.fihDtInicVigencia} >= Date(" & Year(CR77Lib.PC_dDtIniVig) & "," & Month(CR77Lib.PC_dDtIniVig) & "," & VB.Day(CR77Lib.PC_dDtIniVig) & ") "
			End If
			sCrit = sCrit & " and {FICHAFINANC_HEADER.fihCaracFolha} = " & CR77Lib.PC_iFolhaComplem
			' The upper validity bound is left out for calculation type 2, so that type is limited
			' only by the start date.
			If CR77Lib.PC_iTipoFlCalc <> 2 Then
				sCrit = sCrit & " and  {FICHAFINANC_HEADER.fihDtFimVigencia} <= Date(" & Year(CR77Lib.PC_dDtFimVig) & "," & Month(CR77Lib.PC_dDtFimVig) & "," & VB.Day(CR77Lib.PC_dDtFimVig) & ")"
			End If
			
			If (CR77Lib.PC_iTipoFlCalc = 2 Or CR77Lib.PC_iTipoFlCalc = 3) And opSelDatas(0).Value = True Then
				' The payment date must fall inside the inclusive range built from the two
				' validated boxes.
				sCrit = sCrit & " AND {FICHAFINANC_HEADER.fihDataPagto} in Date(" & Year(vDataInicio) & "," & Month(vDataInicio) & "," & VB.Day(vDataInicio) & ") to  Date(" & Year(vDataFinal) & "," & Month(vDataFinal) & "," & VB.Day(vDataFinal) & ")"
			End If
			
			' *** Grupo de Bancos ***
			sCrit = sCrit & " AND {BANCO_GRUPO.bcgCodAgrup} = " & iCodGrupoBancos
			
			' The branch clause is added only when the upper bound of vFilial is above 0 and below
			' the list count; otherwise no branch restriction is applied. With branches 3 and 7 at
			' indices 1 and 2 the loop gives AND ((fihNroFilial = 3 AND company) OR (fihNroFilial
			' = 7 AND company)), and the last parenthesis closes the group.
			If VBLibrary.VB6ArrayMethods.UBound6(vFilial, 1) > 0 And VBLibrary.VB6ArrayMethods.UBound6(vFilial, 1) < lstFilial.ListCount Then
				For wQuebra_Renamed = 1 To VBLibrary.VB6ArrayMethods.UBound6(vFilial, 1)
					If wQuebra_Renamed = 1 Then
						sCrit = sCrit & " AND (({FICHAFINANC_HEADER.fihNroFilial} = " & vFilial(wQuebra_Renamed) & " AND {FICHAFINANC_HEADER.fihCodEmpresa} = '" & vEmpFilial(wQuebra_Renamed) & "')"
					Else
						sCrit = sCrit & " OR ({FICHAFINANC_HEADER.fihNroFilial} = " & vFilial(wQuebra_Renamed) & " AND {FICHAFINANC_HEADER.fihCodEmpresa} = '" & vEmpFilial(wQuebra_Renamed) & "')"
					End If
				Next wQuebra_Renamed
				sCrit = sCrit & ")"
			End If
			
			' Same bound rule for allocations; each code is paired with its company from
			' vEmpLotacao, so equal codes in different companies stay distinct.
			If VBLibrary.VB6ArrayMethods.UBound6(vLotacao, 1) > 0 And VBLibrary.VB6ArrayMethods.UBound6(vLotacao, 1) < lstLotac.ListCount Then
				For wQuebra_Renamed = 1 To VBLibrary.VB6ArrayMethods.UBound6(vLotacao, 1)
					If wQuebra_Renamed = 1 Then
						sCrit = sCrit & " AND (({FICHAFINANC_HEADER.fihCodLotacao} ='" & vLotacao(wQuebra_Renamed) & "' AND {LOTACAO.lotCodEmpresa} = '" & vEmpLotacao(wQuebra_Renamed) & "')"
					Else
						sCrit = sCrit & " OR ({FICHAFINANC_HEADER.fihCodLotacao} ='" & vLotacao(wQuebra_Renamed) & "' AND {LOTACAO.lotCodEmpresa} = '" & vEmpLotacao(wQuebra_Renamed) & "')"
					End If
				Next wQuebra_Renamed
				sCrit = sCrit & ")"
			End If
			
			' Person types use the list form instead: two chosen types A and B give AND
			' fihTipoPessoa In ['A','B'].
			If VBLibrary.VB6ArrayMethods.UBound6(vTpPess, 1) > 0 And VBLibrary.VB6ArrayMethods.UBound6(vTpPess, 1) < lstTpPess.ListCount Then
				For wQuebra_Renamed = 1 To VBLibrary.VB6ArrayMethods.UBound6(vTpPess, 1)
					If wQuebra_Renamed = 1 Then
						sCrit = sCrit & " AND {FICHAFINANC_HEADER.fihTipoPessoa} In ['" & vTpPess(wQuebra_Renamed) & "'"
					Else
						sCrit = sCrit & ",'" & vTpPess(wQuebra_Renamed) & "'"
					End If
				Next wQuebra_Renamed
				sCrit = sCrit & "]"
			End If
			
			' The restriction text returned for the current company, built on the branch and
			' allocation fields, is appended to the formula as it comes.
			vRestricao = CR77Lib.CR_GetSqlRelRestricao(CR77LibLogin.HSIS.CodEmpresa, "{FICHAFINANC_HEADER.fihNroFilial}", "{FICHAFINANC_HEADER.fihCodLotacao}", CR77Lib.oModObj.CR_TipoRestricao)
			sCrit = sCrit & vRestricao
			
			Report1.SelectionFormula = sCrit
			' Each SetFormula call assigns one report formula with its own numeric second
			' argument; on this tab the arguments run from 0 to 7.
			Report1.SetFormula("NomEmpr= '" & CR77LibLogin.HSIS.NomeEmpresa & "'", 0)
			Report1.SetFormula("DtCompetAux= '" & CR77Lib.PC_lCompetencia & "'", 1)
			' The period text reaches the report once: with a person-type description it goes into
			' Periodo, and without one Periodo is blanked and the TipoPessoa step below carries
			' the period text instead.
			If (CR77Lib.PC_iTipoFlCalc = 2 Or CR77Lib.PC_iTipoFlCalc = 3) And opSelDatas(0).Value = True Then
				sBcoAg = " Período Pagto.: " & vDataInicio & "  a  " & vDataFinal
				If DescrTpPes <> "" Then
					Report1.SetFormula("Periodo= '" & sBcoAg & "'", 2)
				Else
					Report1.SetFormula("Periodo= ''", 2)
				End If
			Else
				sBcoAg = ""
				Report1.SetFormula("Periodo= ''", 2)
			End If
			' The three grouping options map to TpQbr 1, 2 and 3, the last taken whenever neither
			' of the first two is set.
			If opResGr(0).Value = True Then
				Report1.SetFormula("TpQbr= 1", 3)
			ElseIf opResGr(1).Value = True Then 
				Report1.SetFormula("TpQbr= 2", 3)
			Else
				Report1.SetFormula("TpQbr= 3", 3)
			End If
			If sBcoAg <> "" And DescrTpPes = "" Then
				Report1.SetFormula("TipoPessoa= '" & sBcoAg & "'", 4)
			Else
				Report1.SetFormula("TipoPessoa= '" & DescrTpPes & "'", 4)
			End If
			If OpSAGr(0).Value = True Then
				Report1.SetFormula("TpRel= 2", 5)
			Else
				Report1.SetFormula("TpRel= 1", 5)
			End If
			' The checkbox state is written as a number, 0 when unchecked and 1 when checked.
			Report1.SetFormula("QbrPagLot= " & chkQbrPagLot.Value, 6)
			Report1.SetFormula("DenomGrupoBanco= '" & txGrupoBancos.Text & "'", 7)

            Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrrbgr", False, 0)
			
			' *** Loga no Banco de Dados o SubReports ***
			Dim count As Integer = Report1.GetNSubreports()
			iSubRel = 0
            For iSubRel = 0 To count - 1
                vSubRel = Report1.GetNthSubreportName(iSubRel)
                Report1.SubreportToChange = vSubRel
                Report1.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)
            Next
			
			' A False result from Action(1) means the run failed; its code and message are shown
			' directly, without raising an error, so TrataErro is not involved.
			If Not Report1.Action(1) Then
				CR77Lib.oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
			End If
		Else 
			' Bank mode 0 on the second SSTab1 tab reads lstDifBancos; any other case except mode
			' 2 reads lstBancos. A selected item's text before the first hyphen is its code, so
			' "001-X" gives iPos 4 and code "001". vtBancos is sized to the list count and filled
			' from index 1, leaving index 0 unused.
			If opTpBanco(0).Value = True And SSTab1.Tab = 1 Then
				i = 0
				ReDim vtBancos(lstDifBancos.ListCount)
				For iLin = 0 To lstDifBancos.ListCount - 1
					If lstDifBancos.Selected(iLin) = True Then
						sCodBanco_Renamed = lstDifBancos.List(iLin)
						iPos = InStr(sCodBanco_Renamed, "-")
						sCodBanco_Renamed = VB.Left(sCodBanco_Renamed, iPos - 1)
						i = i + 1
						vtBancos(i) = Trim(sCodBanco_Renamed)
					End If
				Next iLin
				' With nothing selected the print stops; the hourglass is already showing, so the
				' cursor is restored here by hand.
				If i = 0 Then
					VBLibrary.VB6Methods.MsgBox6("Não há Banco selecionado !", MsgBoxStyle.Critical, "Crítica")
					Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
					Exit Sub
				End If
			Else
				' In mode 2 no list is read, so i stays 0; that mode later gets no bank clause and
				' uses its own report file.
				If Not opTpBanco(2).Value Then
					i = 0
					ReDim vtBancos(lstBancos.ListCount)
					For iLin = 0 To lstBancos.ListCount - 1
						If lstBancos.Selected(iLin) = True Then
							sCodBanco_Renamed = lstBancos.List(iLin)
							iPos = InStr(sCodBanco_Renamed, "-")
							sCodBanco_Renamed = VB.Left(sCodBanco_Renamed, iPos - 1)
							i = i + 1
							vtBancos(i) = Trim(sCodBanco_Renamed)
						End If
					Next iLin
					If i = 0 Then
						VBLibrary.VB6Methods.MsgBox6("Não há Banco/Agência selecionado !", MsgBoxStyle.Critical, "Crítica")
						Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
						Exit Sub
					End If
				End If
			End If
			
			' *** Preencher Tabela de Composição de Credito em Conta ***
			If opTpBanco(1).Value = True Then
				' Mode 1 first rebuilds COMP_CED_BCOCX from net-pay values; vrMoedaCorr is set
				' before any row is processed.
				vrMoedaCorr = CR77Lib.oModObj.CR_fGetParamGlobal(2)
				
				If chkEmissaoGeral.Value = System.Windows.Forms.CheckState.Unchecked Then
					' The table is emptied for the current company only, or entirely under general
					' emission, so rows from earlier runs in that scope do not reach the report.
					Sql = "Delete from COMP_CED_BCOCX WHERE ccxCodEmpresa = '" & CR77LibLogin.HSIS.CodEmpresa & "'"
				Else
					Sql = "Delete from COMP_CED_BCOCX"
				End If
				
				CR77LibLogin.HSIS.BDConexao.Execute(Sql)
				
				' *** Pede Código da Rubrica Liquido ***
				CR77Lib.oModObj.CR_CodEmpTabela = CR77Lib.P_EmpTpFolha
				
				' CR_CodEmpTabela is set before the net-pay item code is looked up; the query
				' below keeps only detail rows carrying that code.
				iRubrLiquido = CR77Lib.oModObj.CR_fGetRubVinculo("Liquido", CR77Lib.PC_sTpFolha)
				
				' The three tables are joined in the WHERE clause. The header matches the detail
				' on person, competence, sheet types, validity dates and character, and matches
				' PESSOA_FUNC on person code, so each row pairs a header with its net-pay line and
				' the person's payment bank.
				Sql = "SELECT * FROM FICHAFINANC_HEADER, FICHAFINANC_DETALHE, PESSOA_FUNC"
				If chkEmissaoGeral.Value = System.Windows.Forms.CheckState.Unchecked Then
					Sql = Sql & " WHERE fihCodEmpresa = '" & CR77LibLogin.HSIS.CodEmpresa & "'"
					Sql = Sql & " AND fihDataCompet =" & CR77Lib.PC_lCompetencia
				Else
					Sql = Sql & " WHERE fihDataCompet =" & CR77Lib.PC_lCompetencia
				End If
				Sql = Sql & " AND fihTipoFolhaSecund = '" & CR77Lib.PC_sTpFolha & "'"
				If CR77Lib.PC_iFolhaComplem = 4 Then
					' Dates here go through CR_FormatData for the connection's database class,
					' unlike the Date(...) form used in the report formula.
					Sql = Sql & " AND fihDtInicVigencia = " & CR77Lib.oLib.CR_FormatData(CR77Lib.PC_dDtIniVig, CR77LibLogin.HSIS.BDClasse)
				Else
					Sql = Sql & " AND fihDtInicVigencia >= " & CR77Lib.oLib.CR_FormatData(CR77Lib.PC_dDtIniVig, CR77LibLogin.HSIS.BDClasse)
				End If
				
				' Entry 0 of cbFilial leaves branches unfiltered; any other entry filters on its
				' ItemData number.
				If cbFilial.ListIndex <> 0 Then
					Sql = Sql & " AND fihNroFilial =" & cbFilial.ItemData(cbFilial.ListIndex)
				End If
				
				If CR77Lib.PC_iTipoFlCalc <> 2 Then
					Sql = Sql & " AND fihDtFimVigencia <= " & CR77Lib.oLib.CR_FormatData(CR77Lib.PC_dDtFimVig, CR77LibLogin.HSIS.BDClasse)
				End If
				
				If chkGpsEsp.Value = System.Windows.Forms.CheckState.Checked And Trim(txCodGRPS.Text) <> "" Then
					' Val followed by CStr turns the typed GPS code into a number, so non-numeric
					' text becomes 0.
					Sql = Sql & " AND fihCodGRPS =" & CStr(Val(Trim(txCodGRPS.Text)))
				End If
				
				If (CR77Lib.PC_iTipoFlCalc = 2 Or CR77Lib.PC_iTipoFlCalc = 3) And opSelDatas(0).Value = True Then
					' *** Forma de Pagto no Período ***
					Sql = Sql & " AND  fihDataPagto BETWEEN " & CR77Lib.oLib.CR_FormatData(vDataInicio, CR77LibLogin.HSIS.BDClasse)
					Sql = Sql & " AND " & CR77Lib.oLib.CR_FormatData(vDataFinal, CR77LibLogin.HSIS.BDClasse)
				End If
				
				Sql = Sql & " AND fihCaracFolha = " & CR77Lib.PC_iFolhaComplem
				
				' *** Necessario ser o Liquido a Pagar ***
				Sql = Sql & " AND finCodigoRubrica = " & iRubrLiquido
				
				Sql = Sql & " AND fihCodPessoa = pfuCodPessoa"
				Sql = Sql & " AND fihCodPessoa = finCodPessoa"
				Sql = Sql & " AND fihDataCompet = finDataCompet"
				Sql = Sql & " AND fihTipoFolha = finTipoFolha"
				Sql = Sql & " AND fihTipoFolhaSecund = finTipoFolhaSecund"
				Sql = Sql & " AND fihDtInicVigencia = finDtInicVigencia"
				Sql = Sql & " AND fihDtFimVigencia = finDtFimVigencia"
				Sql = Sql & " AND fihCaracFolha = finCaracFolha"
				
				' The collected codes become an OR group on the person's payment bank; the i > 0
				' test closes the parenthesis only when one was opened.
				For wQuebra_Renamed = 1 To i
					If wQuebra_Renamed = 1 Then
						Sql = Sql & " AND (pfuCodBancoPgto = '" & vtBancos(wQuebra_Renamed) & "'"
					Else
						Sql = Sql & " OR pfuCodBancoPgto = '" & vtBancos(wQuebra_Renamed) & "'"
					End If
				Next wQuebra_Renamed
				If i > 0 Then
					Sql = Sql & ")"
				End If
				
				
				' Each row's monetary value is formatted and passed to fGrCompCed; a True result
				' closes the recordset, restores the cursor and abandons the print before the
				' report runs.
				dset = CR77LibLogin.HSIS.BDConexao.Execute(Sql, , 0)
				
				While Not dset.EOF
					If fGrCompCed(CR77Lib.oLib.CR_fFormataValor(dset.Fields("finValorMonetario").Value)) = True Then
						dset.Close()
						Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
						Exit Sub
					End If
					dset.MoveNext()
				End While
				dset.Close()
			End If
			
			' This formula repeats the tab 1 clauses for company, competence, sheet type, validity
			' and character, then adds branch and GPS filters in place of the tab 1 lists.
			Report1.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)
			If chkEmissaoGeral.Value = System.Windows.Forms.CheckState.Unchecked Then
				sCrit = "{FICHAFINANC_HEADER.fihCodEmpresa} = '" & CR77LibLogin.HSIS.CodEmpresa & "' AND "
			End If
			
			sCrit = sCrit & " {FICHAFINANC_HEADER.fihDataCompet} =" & CR77Lib.PC_lCompetencia
			sCrit = sCrit & " and {FICHAFINANC_HEADER.fihTipoFolhaSecund} = '" & CR77Lib.PC_sTpFolha & "'  "
			If CR77Lib.PC_iFolhaComplem = 4 Then
				sCrit = sCrit & " and {FICHAFINANC_HEADER.fihDtInicVigencia} = Date(" & Year(CR77Lib.PC_dDtIniVig) & "," & Month(CR77Lib.PC_dDtIniVig) & "," & VB.Day(CR77Lib.PC_dDtIniVig) & ") "
			Else
				sCrit = sCrit & " and {FICHAFINANC_HEADER.fihDtInicVigencia} >= Date(" & Year(CR77Lib.PC_dDtIniVig) & "," & Month(CR77Lib.PC_dDtIniVig) & "," & VB.Day(CR77Lib.PC_dDtIniVig) & ") "
			End If
			
			sCrit = sCrit & " and {FICHAFINANC_HEADER.fihCaracFolha} = " & CR77Lib.PC_iFolhaComplem
			' The branch clause is also added when CR_Restricao is 2 or more, even with entry 0
			' chosen; in that case the ItemData of that first entry is used.
			If cbFilial.ListIndex <> 0 Or CR77Lib.oSegMgr.CR_Restricao >= 2 Then
				sCrit = sCrit & " and {FICHAFINANC_HEADER.fihNroFilial} =" & cbFilial.ItemData(cbFilial.ListIndex)
			End If
			
			If CR77Lib.PC_iTipoFlCalc <> 2 Then
				sCrit = sCrit & " and  {FICHAFINANC_HEADER.fihDtFimVigencia} <= Date(" & Year(CR77Lib.PC_dDtFimVig) & "," & Month(CR77Lib.PC_dDtFimVig) & "," & VB.Day(CR77Lib.PC_dDtFimVig) & ")"
			End If
			
			If chkGpsEsp.Value = System.Windows.Forms.CheckState.Checked And Trim(txCodGRPS.Text) <> "" Then
				sCrit = sCrit & " AND {FICHAFINANC_HEADER.fihCodGRPS} =" & CStr(Val(Trim(txCodGRPS.Text)))
			End If
			
			If (CR77Lib.PC_iTipoFlCalc = 2 Or CR77Lib.PC_iTipoFlCalc = 3) And opSelDatas(0).Value = True Then
				sCrit = sCrit & " AND {FICHAFINANC_HEADER.fihDataPagto} in Date(" & Year(vDataInicio) & "," & Month(vDataInicio) & "," & VB.Day(vDataInicio) & ") to  Date(" & Year(vDataFinal) & "," & Month(vDataFinal) & "," & VB.Day(vDataFinal) & ")"
			End If
			
			If opTpBanco(0).Value = True Then
				If SSTab1.Tab = 1 Then
					' In mode 0 no code clause is written when the number of codes equals the list
					' count. The second tab compares bank codes and the first compares bank/agency
					' codes; both require bcoTipoBancoAgencia = 1.
					If lstDifBancos.ListCount <> i Then
						For wQuebra_Renamed = 1 To i
							If wQuebra_Renamed = 1 Then
								sCrit = sCrit & " AND ({BANCO_AGENCIA.bcoCodBanco} = '" & vtBancos(wQuebra_Renamed) & "'"
							Else
								sCrit = sCrit & " OR {BANCO_AGENCIA.bcoCodBanco} = '" & vtBancos(wQuebra_Renamed) & "'"
							End If
						Next wQuebra_Renamed
						If i > 0 Then
							sCrit = sCrit & ")"
						End If
					End If
					sCrit = sCrit & " AND {BANCO_AGENCIA.bcoTipoBancoAgencia} = 1"
				Else
					If lstBancos.ListCount <> i Then
						For wQuebra_Renamed = 1 To i
							If wQuebra_Renamed = 1 Then
								sCrit = sCrit & " AND ({BANCO_AGENCIA.bcoCodBancoAgencia} = '" & vtBancos(wQuebra_Renamed) & "'"
							Else
								sCrit = sCrit & " OR {BANCO_AGENCIA.bcoCodBancoAgencia} = '" & vtBancos(wQuebra_Renamed) & "'"
							End If
						Next wQuebra_Renamed
						If i > 0 Then
							sCrit = sCrit & ")"
						End If
					End If
					sCrit = sCrit & " AND {BANCO_AGENCIA.bcoTipoBancoAgencia} = 1"
				End If
			ElseIf opTpBanco(1).Value = True Then 
				' Mode 1 always lists the collected codes against COMP_CED_BCOCX and requires
				' bcoTipoBancoAgencia = 2; mode 2 adds no bank clause.
				For wQuebra_Renamed = 1 To i
					If wQuebra_Renamed = 1 Then
						sCrit = sCrit & " AND ({COMP_CED_BCOCX.ccxCodBancoAgencia} = '" & vtBancos(wQuebra_Renamed) & "'"
					Else
						sCrit = sCrit & " OR {COMP_CED_BCOCX.ccxCodBancoAgencia} = '" & vtBancos(wQuebra_Renamed) & "'"
					End If
				Next wQuebra_Renamed
				If i > 0 Then
					sCrit = sCrit & ")"
				End If
				sCrit = sCrit & " AND {BANCO_AGENCIA.bcoTipoBancoAgencia} = 2"
			End If
			
			Report1.SelectionFormula = sCrit
			Report1.SetFormula("DtCompetAux= '" & CR77Lib.PC_lCompetencia & "'", 1)
			' The Periodo header is built step by step from the branch number, then the GPS code,
			' then the payment period, each only when its filter applies; branch 3 with GPS 12
			' gives "Filial: 3 GPS: 12".
			If cbFilial.ListIndex <> 0 Or CR77Lib.oSegMgr.CR_Restricao >= 2 Then
				sBcoAg = "Filial: " & cbFilial.ItemData(cbFilial.ListIndex)
			Else
				sBcoAg = ""
			End If
			
			If chkGpsEsp.Value = System.Windows.Forms.CheckState.Checked And Trim(txCodGRPS.Text) <> "" Then
				sBcoAg = sBcoAg & " GPS: " & txCodGRPS.Text
			End If
			
			
			If (CR77Lib.PC_iTipoFlCalc = 2 Or CR77Lib.PC_iTipoFlCalc = 3) And opSelDatas(0).Value = True Then
				sBcoAg = sBcoAg & " Período Pagto.: " & vDataInicio & "  a  " & vDataFinal
				Report1.SetFormula("Periodo= '" & sBcoAg & "'", 2)
			Else
				Report1.SetFormula("Periodo= '" & sBcoAg & "'", 2)
			End If
			
			' Mode 0 picks rrrban or rrrbao by the agency page-break box, mode 1 picks rrlqcx or
			' rrlqtx by opPgCx, and mode 2 sets TpQbr and TpRel and uses rrprpg.
			If opTpBanco(0).Value = True Then
				If chkQbrFilial.Value = System.Windows.Forms.CheckState.Checked Then
					Report1.SetFormula("QbrFilial= 1", 3)
				Else
					Report1.SetFormula("QbrFilial= 0", 3)
				End If
				
				If chkQbrPagAgencia.Value = System.Windows.Forms.CheckState.Checked Then
                    Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrrban", False, 0)
                Else
                    Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrrbao", False, 0)
                End If
            ElseIf opTpBanco(1).Value = True Then 
                If chkQbrFilial.Value = System.Windows.Forms.CheckState.Checked Then
                    Report1.SetFormula("QbrFilial= 1", 3)
                Else
                    Report1.SetFormula("QbrFilial= 0", 3)
                End If

                If opPgCx(0).Value = True Then
                    Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrlqcx", False, 0)
                Else
                    Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrlqtx", False, 0)
                End If
            Else
                If opRes(0).Value = True Then
                    Report1.SetFormula("TpQbr= 1", 3)
                ElseIf opRes(1).Value = True Then
                    Report1.SetFormula("TpQbr= 2", 3)
                Else
                    Report1.SetFormula("TpQbr= 3", 3)
                End If
                If OpSA(0).Value = True Then
                    Report1.SetFormula("TpRel= 2", 4)
                Else
                    Report1.SetFormula("TpRel= 1", 4)
                End If

                Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrprpg", False, 0)
            End If

            ' *** Loga no Banco de Dados o SubReports ***
            Dim count As Integer = Report1.GetNSubreports()
            iSubRel = 0
            For iSubRel = 0 To count - 1
                vSubRel = Report1.GetNthSubreportName(iSubRel)
                Report1.SubreportToChange = vSubRel
                Report1.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)
            Next

            If Not Report1.Action(1) Then
                CR77Lib.oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
            End If
		End If
' Normal completion and the error path both end here, where the default cursor is restored.
TerminaImp: 
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
		Exit Sub
TrataErro: 
		' The error number and its text go to the shared handler before resuming at TerminaImp, so
		' the form is left usable after a failure.
		Call CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Impressão")
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
		Resume TerminaImp
	End Sub
End Class
