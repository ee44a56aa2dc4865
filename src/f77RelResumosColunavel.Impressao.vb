Option Strict Off
Option Explicit On
Imports VBLibrary.ArrayTypes
Imports VBLibrary.ControlArrayConstants
Imports VBLibrary.VB6Constants
Imports VBLibrary.VB6Methods
Imports VBLibrary.VB6ArrayMethods
Imports VBLibrary.VB6VariantMethods
#If Win32 Then
'Windows 32 Bit
Imports VBLibrary.VBRUN
'Sistema operacional de 32 Bit
#Else
'Sistema operacional de 16 Bit
#End If
Imports VB = Microsoft.VisualBasic
Partial Class f77RelResumosColunavel
	Inherits VBLibrary.VB6Form
	
	
	''' <summary>
	''' Validates the form, then previews the columnar summary. Each ticked row of grCot (column 2
	''' showing picOk) becomes an entry of vFolha from index 1 on, and each entry becomes one
	''' parenthesised clause of the selection formula, joined by OR. With two ticked payrolls,
	''' cutting the trailing " OR " leaves "((...) OR (...))". The rate is value times multiplier
	''' over divisor, so 4, 3 and 2 give 6; without an indicator it stays 1. Company, branch,
	''' breakdown, person-type and date filters are then appended with AND, followed by the text
	''' returned by CR_GetSqlRelRestricao.
	''' </summary>
	Private Sub sImprime()
10000:	On Error GoTo L1
10005:	Dim oSubRel As CRRelMgr80.CRSubRelatorio
10010:	Dim sCotacao As Double
10015:	Dim sAnoCompetIni As Integer
10020:	Dim sAnoCompetFim As Integer
10025:	Dim sAnoCompet As Integer
10030:	Dim x As Short
10035:	Dim y As Short
10040:	Dim iSubDivisaoIni As Short
10045:	Dim iSubDivisaoFim As Short
10050:	Dim bStatus As Boolean
10055:	Dim wQbr As Short
10060:	Dim i As Short
10065:	Dim iCont As Short
10080:	Dim sFolhasSel As String = ""
10085:	Dim sMoedaAlt As String = ""
10090:	Dim sTituloSub As String = ""
10095:	Dim sSubTitulo As String = ""
10100:	Dim sWhere As String = ""
10105:	Dim sTipoPessoas As String = ""
10115:	Dim sWhereEmp As String = ""
10120:	x = 0
10125:	y = 0
10130:	iSubDivisaoIni = 1
10135:	iSubDivisaoFim = 17
		
10140:	If oLib.CR_fValidaCompetencia(mskCompetIni.Text) <> CRLib80.crEnumValCompetencia.crValCompetenciaOK Then
10145:		oErr.CR_Msg(535, 16, "Crítica")
10150:		mskCompetIni.SetFocus()
10155:		Exit Sub
10160:	End If
		
10165:	If oLib.CR_fValidaCompetencia(mskCompetFim.Text) <> CRLib80.crEnumValCompetencia.crValCompetenciaOK Then
10170:		oErr.CR_Msg(535, 16, "Crítica")
10175:		mskCompetFim.SetFocus()
10180:		Exit Sub
10185:	End If
		
10190:	If opEstrLot(1).Value Then
10195:		If txSubDvLot.Text = "" Then
10200:			oErr.CR_Msg(449, 16, "Crítica")
10205:			cmdPLst(1).SetFocus()
10210:			Exit Sub
10215:		End If
10220:		iSubDivisaoFim = oModObj.CR_f76LotacaoNroPosicoes(iParametroLotacao)
10225:	End If
		
10230:	If opEstrCC(1).Value Then
10235:		If txSubDvCC.Text = "" Then
10240:			oErr.CR_Msg(449, 16, "Crítica")
10245:			cmdPLst(5).SetFocus()
10250:			Exit Sub
10255:		End If
10260:		iSubDivisaoFim = oModObj.CR_fNroPosCCu(iParametroCentroCusto)
10265:	End If
		
10270:	If opTpRes(0).Value Then
10275:		If opGrupo(1).Value Then
10280:			If VB.Trim(txDenomGrupo.Text) = "" Then
10285:				oErr.CR_Msg(24, 16, "Crítica")
10290:				cmdPLst(6).SetFocus()
10295:				Exit Sub
10300:			End If
10305:		End If
10310:	End If
		
10315:	i = 0
10320:	ReDim vFolha(i)
		
10325:	sFolhasSel = ""
10330:	For iCont = 1 To grCot.Rows - 1
10335:		With grCot
10340:			.Row = iCont
10345:			.Col = 2
10350:			If .CellPicture Is picOk.Picture Then
10355:				i = i + 1
10360:				ReDim Preserve vFolha(i)
10365:				.Col = 0
10370:				vFolha(i).TipoFolhaSecund = Replace(.Text, ".", "")
10375:				sFolhasSel = sFolhasSel & .Text & " - "
10380:				.Col = 1
10385:				sFolhasSel = sFolhasSel & VB.Left(.Text & Space(30), 30)
10390:				sFolhasSel = sFolhasSel & ";"
10395:				.Col = 3
10400:				vFolha(i).Competencia = CInt(Replace(.Text, "/", ""))
10405:				.Col = 4
10410:				vFolha(i).DtInicVigencia = .Text
10415:				.Col = 5
10420:				vFolha(i).DtFimVigencia = .Text
10425:				.Col = 6
10430:				vFolha(i).TipoFolha = oModObj.CR_fGetTipoFolha(P_EmpTpFolha, VB.Trim(vFolha(i).TipoFolhaSecund))
10435:				vFolha(i).CaracFolha = CR_fCaracFolhaNum(.Text, vFolha(i).TipoFolha)
10440:				If vFolha(i).TipoFolha = 5 Then
10445:					x = 1
10450:				Else
10455:					y = 1
10460:				End If
10465:			End If
10470:		End With
10475:	Next 
		
10480:	If i = 0 Then
10485:		oErr.CR_Msg(267, 16, "Crítica")
10490:		Exit Sub
10495:	End If
		
10500:	sCotacao = 1
10505:	If VB.Trim(txCodIndic.Text) <> "" Then
10510:		If Not IsDate6(mskDataCotac.Text) Or VB.Trim(txValorCotac.Text) = "" Or VB.Trim(txMultiplCotac.Text) = "" Or VB.Trim(txDivisCotac.Text) = "" Then
10515:			oErr.CR_Msg(273, 64, "Crítica")
10520:			cmdCotacao.SetFocus()
10525:			Exit Sub
10530:		End If
10535:		sCotacao = txValorCotac.Text * txMultiplCotac.Text / txDivisCotac.Text
10540:		sMoedaAlt = ""
10545:		sMoedaAlt = sMoedaAlt & "Moeda: " & txCodIndic.Text & " - ;"
10550:		sMoedaAlt = sMoedaAlt & txNomeIndic.Text & ";"
10555:		sMoedaAlt = sMoedaAlt & "Data: " & mskDataCotac.Text & ";"
10560:		sMoedaAlt = sMoedaAlt & "Valor: " & Format6(txValorCotac.Text * txMultiplCotac.Text / txDivisCotac.Text, "#.00", 0, 0) & ";"
10565:		sMoedaAlt = sMoedaAlt & txValorCotac.Text & ";"
10570:		sMoedaAlt = sMoedaAlt & txMultiplCotac.Text & ";"
10575:		sMoedaAlt = sMoedaAlt & txDivisCotac.Text
10580:	End If
		
10585:	If HSIS.CustomID = "CST0007" Then
10590:		If VB.Trim(mskDataATS(0).Text) <> "" Then
10595:			If Not IsDate6(VB.Trim(mskDataATS(0).FormattedText)) Then
10600:				oErr.CR_Msg(22, 64, "Crítica")
10605:				mskDataATS(0).SetFocus()
10610:				Exit Sub
10615:			End If
10620:		End If
10625:		If VB.Trim(mskDataATS(1).Text) <> "" Then
10630:			If Not IsDate6(VB.Trim(mskDataATS(1).FormattedText)) Then
10635:				oErr.CR_Msg(22, 64, "Crítica")
10640:				mskDataATS(1).SetFocus()
10645:				Exit Sub
10650:			End If
10655:		End If
			
10660:		If VB.Trim(mskDataATS(0).Text) <> "" And VB.Trim(mskDataATS(1).Text) = "" Then
10665:			oErr.CR_Msg(22, 64, "Crítica")
10670:			mskDataATS(1).SetFocus()
10675:			Exit Sub
10680:		End If
			
10685:		If VB.Trim(mskDataATS(0).Text) = "" And VB.Trim(mskDataATS(1).Text) <> "" Then
10690:			oErr.CR_Msg(22, 64, "Crítica")
10695:			mskDataATS(0).SetFocus()
10700:			Exit Sub
10705:		End If
			
10710:		If VB.Trim(mskDataATS(0).Text) <> "" Then
10715:			If DateDiff6("d", mskDataATS(0).FormattedText, mskDataATS(1).FormattedText, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) < 0 Then
10720:				oErr.CR_Msg(238, 16, "Crítica")
10725:				mskDataATS(0).SetFocus()
10730:				Exit Sub
10735:			End If
10740:		End If
10745:	End If
		
10750:	If VB.Trim(mskDataPgto(0).Text) <> "" Then
10755:		If Not IsDate6(VB.Trim(mskDataPgto(0).FormattedText)) Then
10760:			oErr.CR_Msg(22, 64, "Crítica")
10765:			mskDataPgto(0).SetFocus()
10770:			Exit Sub
10775:		End If
10780:	End If
10785:	If VB.Trim(mskDataPgto(1).Text) <> "" Then
10790:		If Not IsDate6(VB.Trim(mskDataPgto(1).FormattedText)) Then
10795:			oErr.CR_Msg(22, 64, "Crítica")
10800:			mskDataPgto(1).SetFocus()
10805:			Exit Sub
10810:		End If
10815:	End If
		
10820:	If VB.Trim(mskDataPgto(0).Text) <> "" And VB.Trim(mskDataPgto(1).Text) = "" Then
10825:		oErr.CR_Msg(22, 64, "Crítica")
10830:		mskDataPgto(1).SetFocus()
10835:		Exit Sub
10840:	End If
		
10845:	If VB.Trim(mskDataPgto(0).Text) = "" And VB.Trim(mskDataPgto(1).Text) <> "" Then
10850:		oErr.CR_Msg(22, 64, "Crítica")
10855:		mskDataPgto(0).SetFocus()
10860:		Exit Sub
10865:	End If
		
10870:	If VB.Trim(mskDataPgto(0).Text) <> "" Then
10875:		If DateDiff6("d", mskDataPgto(0).FormattedText, mskDataPgto(1).FormattedText, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) < 0 Then
10880:			oErr.CR_Msg(238, 16, "Crítica")
10885:			mskDataPgto(0).SetFocus()
10890:			Exit Sub
10895:		End If
10900:	End If
		
10905:	If F_Opcoes.RetencaoGpsCompet Then
10910:		If (optQbr(1).Value And opTpRes(0).Value) Or (optQbr(3).Value And opTpRes(0).Value And opCriQbr(1).Value) Then
10915:			If y = 1 Then
10920:				sAnoCompetIni = Val(Mid(mskCompetIni.Text, 1, 4) & Mid(mskCompetIni.Text, 6, 2))
10925:				sAnoCompetFim = Val(Mid(mskCompetFim.Text, 1, 4) & Mid(mskCompetFim.Text, 6, 2))
10930:			Else
10935:				sAnoCompetIni = 0
10940:				sAnoCompetFim = 0
10945:			End If
10950:			If x = 1 Then
10955:				sAnoCompet = Val(Mid(mskCompetIni.Text, 1, 4) & "13")
10960:			Else
10965:				sAnoCompet = 0
10970:			End If
10975:			If optOpc(0).Value Then
10980:				bStatus = oModObj.CR_f76AtualizaValoresGPS("", sAnoCompetIni, sAnoCompetFim, sAnoCompet)
10985:			Else
10990:				bStatus = oModObj.CR_f76AtualizaValoresGPS(HSIS.CodEmpresa, sAnoCompetIni, sAnoCompetFim, sAnoCompet)
10995:			End If
11000:			If Not bStatus Then
11005:				Exit Sub
11010:			End If
11015:		End If
11020:	End If
		
11025:	MousePointer = vbHourglass
11030:	CR_s77SetRPreviewDim(Report1, Me.Caption)
11035:	Report1.SubreportToChange = ""
11040:	Report1.ClearSubRelatorios()
11045:	Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)
		
11050:	sWhereEmp = ""
11055:	If UBound6(vFolha, 1) > 0 Then
11060:		sWhereEmp = sWhereEmp & "("
11065:		For iCont = 1 To UBound6(vFolha, 1)
11070:			With vFolha(iCont)
11075:				sWhereEmp = sWhereEmp & "("
11080:				sWhereEmp = sWhereEmp & "{FICHAFINANC_HEADER.fihTipoFolhaSecund} = '" & .TipoFolhaSecund & "'"
11085:				sWhereEmp = sWhereEmp & " AND "
11090:				sWhereEmp = sWhereEmp & "{FICHAFINANC_HEADER.fihDataCompet} = " & .Competencia
11095:				sWhereEmp = sWhereEmp & " AND "
11100:				If .TipoFolha <> 2 Then
11105:					sWhereEmp = sWhereEmp & "{FICHAFINANC_HEADER.fihDtInicVigencia} =  CDate (" & Year(CDate(.DtInicVigencia)) & "," & Month(CDate(.DtInicVigencia)) & "," & DateAndTime.Day(CDate(.DtInicVigencia)) & ")"
11110:					sWhereEmp = sWhereEmp & " AND "
11115:					sWhereEmp = sWhereEmp & "{FICHAFINANC_HEADER.fihDtFimVigencia} = CDate (" & Year(CDate(.DtFimVigencia)) & "," & Month(CDate(.DtFimVigencia)) & "," & DateAndTime.Day(CDate(.DtFimVigencia)) & ")"
11120:					sWhereEmp = sWhereEmp & " AND "
11125:				End If
11130:				sWhereEmp = sWhereEmp & "{FICHAFINANC_HEADER.fihCaracFolha} = " & .CaracFolha
11135:				sWhereEmp = sWhereEmp & ")"
11140:				sWhereEmp = sWhereEmp & " OR "
11145:			End With
11150:		Next 
11155:		sWhereEmp = VB.Left(sWhereEmp, Len6(sWhereEmp) - 4)
11160:		sWhereEmp = sWhereEmp & ")"
11165:	End If
		
11170:	If opTpRes(0).Value Then
11175:		If opGrupo(0).Value Then
11180:			sWhereEmp = sWhereEmp & " AND {RUBRICA.RUBINDIMPRESSAO} in [4,5,6,7]"
11185:		Else
11190:			sWhereEmp = sWhereEmp & " AND {GRUPAMENTO_RUBRICA.grrCodGrupo} = " & iCodGrupo
11195:		End If
11200:	End If
		
11205:	If optOpc(0).Value = False Then
11210:		sWhereEmp = sWhereEmp & " AND {FICHAFINANC_HEADER.fihCodEmpresa} = '" & HSIS.CodEmpresa & "'"
11215:	End If
11220:	If optOpc(2).Value Then
11225:		sWhereEmp = sWhereEmp & " AND {FICHAFINANC_HEADER.fihNroFilial} = " & cbFilial.ItemData(cbFilial.ListIndex)
11230:	ElseIf optOpc(3).Value Then
11235:		If opCriQbr(0).Value Then
11240:			If opEstrLot(0).Value Then
11245:				sWhereEmp = sWhereEmp & " AND {FICHAFINANC_HEADER.fihNroFilial} = " & cbFilial.ItemData(cbFilial.ListIndex)
11250:				sWhereEmp = sWhereEmp & " AND {FICHAFINANC_HEADER.fihCodLotacao} IN [" & sCodLotacaoAcumulado & "]"
11255:			Else
11260:				sWhereEmp = sWhereEmp & " AND {FICHAFINANC_HEADER.fihNroFilial} = " & cbFilial.ItemData(cbFilial.ListIndex)
11265:				sWhereEmp = sWhereEmp & " AND {FICHAFINANC_HEADER.fihCodLotacao} startswith '" & VB.Left(sCodLotacao, iSubDivisaoFim) & "'"
11270:			End If
11275:		ElseIf opCriQbr(1).Value Then 
11280:			sWhereEmp = sWhereEmp & " AND {FICHAFINANC_HEADER.fihNroFilial} = " & cbFilial.ItemData(cbFilial.ListIndex)
11285:			sWhereEmp = sWhereEmp & " AND {FICHAFINANC_HEADER.fihCodGrps} IN [" & sCodGrpsAcumulado & "]"
11290:		ElseIf opCriQbr(2).Value Then 
11295:			If opEstrCC(0).Value Then
11300:				sWhereEmp = sWhereEmp & " AND {FICHAFINANC_HEADER.fihNroFilial} = " & cbFilial.ItemData(cbFilial.ListIndex)
11305:				sWhereEmp = sWhereEmp & " AND {MAPA_CUSTO.mapCodCentroCusto} IN [" & sCodCentroCustoAcumulado & "]"
11310:			Else
11315:				sWhereEmp = sWhereEmp & " AND {FICHAFINANC_HEADER.fihNroFilial} = " & cbFilial.ItemData(cbFilial.ListIndex)
11320:				sWhereEmp = sWhereEmp & " AND {MAPA_CUSTO.mapCodCentroCusto} startswith '" & Replace(VB.Left(txNomeCentroCusto.Text, iSubDivisaoFim), "'", "''") & "'"
11325:			End If
11330:		ElseIf opCriQbr(3).Value Then 
11335:			sWhereEmp = sWhereEmp & " AND {FICHAFINANC_HEADER.fihNroFilial} = " & cbFilial.ItemData(cbFilial.ListIndex)
11340:			sWhereEmp = sWhereEmp & " AND {CENTRO_RESULTADO.crsCodCentroResultado} IN ['" & Replace(txNomeCentroCusto.Text, "'", "''") & "']"
		ElseIf opCriQbr(4).Value Then 
			' Team breakdown. The text box used for cost and result centers also holds the team
			' code here. Single quotes are doubled so the code stays one quoted literal in the
			' selection formula.
			sWhereEmp = sWhereEmp & " AND {FICHAFINANC_HEADER.fihNroFilial} = " & cbFilial.ItemData(cbFilial.ListIndex)
			' Filters on the team code, through the same branch restriction as the other criteria.
			sWhereEmp = sWhereEmp & " AND {FICHAFINANC_HEADER.fihCodTime} IN ['" & Replace(txNomeCentroCusto.Text, "'", "''") & "']"
11345:		End If
11350:	End If
		
11355:	If lstTipoPessoa.SelCount > 0 And lstTipoPessoa.SelCount <> lstTipoPessoa.ListCount Then
11360:		For iCont = 0 To lstTipoPessoa.ListCount - 1
11365:			If lstTipoPessoa.Selected(iCont) Then
11370:				sTipoPessoas = sTipoPessoas & "'" & VB.Left(lstTipoPessoa.List(iCont), 2) & "', "
11375:			End If
11380:		Next iCont
11385:		sTipoPessoas = VB.Left(sTipoPessoas, Len6(sTipoPessoas) - 2)
11390:		sWhereEmp = sWhereEmp & " AND "
11395:		sWhereEmp = sWhereEmp & "{FICHAFINANC_HEADER.fihTipoPessoa} IN [" & sTipoPessoas & "]"
11400:	End If
		
11405:	If oLib.CR_fIsDate(mskDataATS(0).FormattedText) And oLib.CR_fIsDate(mskDataATS(1).FormattedText) Then
11410:		sWhereEmp = sWhereEmp & " AND {FICHAFINANC_HEADER.fihDataInicioATS} in "
11415:		sWhereEmp = sWhereEmp & "Date(" & Year(CDate(mskDataATS(0).FormattedText)) & "," & Month(CDate(mskDataATS(0).FormattedText)) & "," & DateAndTime.Day(CDate(mskDataATS(0).FormattedText)) & ")"
11420:		sWhereEmp = sWhereEmp & " to "
11425:		sWhereEmp = sWhereEmp & "Date(" & Year(CDate(mskDataATS(1).FormattedText)) & "," & Month(CDate(mskDataATS(1).FormattedText)) & "," & DateAndTime.Day(CDate(mskDataATS(1).FormattedText)) & ")"
11430:	End If
		
11435:	If oLib.CR_fIsDate(mskDataPgto(0).FormattedText) And oLib.CR_fIsDate(mskDataPgto(1).FormattedText) Then
11440:		sWhereEmp = sWhereEmp & " AND ({FICHAFINANC_HEADER.fihDataPagto} >= CDate(" & Year(CDate(mskDataPgto(0).FormattedText)) & "," & Month(CDate(mskDataPgto(0).FormattedText)) & "," & DateAndTime.Day(CDate(mskDataPgto(0).FormattedText)) & ")"
11445:		sWhereEmp = sWhereEmp & " AND {FICHAFINANC_HEADER.fihDataPagto} <= CDate(" & Year(CDate(mskDataPgto(1).FormattedText)) & "," & Month(CDate(mskDataPgto(1).FormattedText)) & "," & DateAndTime.Day(CDate(mskDataPgto(1).FormattedText)) & "))"
11450:	End If
		
11455:	sWhere = CR_GetSqlRelRestricao(HSIS.CodEmpresa, "{FICHAFINANC_HEADER.fihNroFilial}", "{FICHAFINANC_HEADER.fihCodLotacao}", oModObj.CR_TipoRestricao)
11460:	sWhereEmp = sWhereEmp & sWhere
11465:	Report1.SelectionFormula = sWhereEmp
11470:	Report1.ReportFileName = CR_f76MontaNomeExterno("LantaliaFolhaPagamentoColunavel.rpt", True, 0)
		
11475:	For iCont = 0 To optQbr.Count - 1
11480:		If optQbr(iCont).Value Then
11485:			wQbr = iCont
11490:			Exit For
11495:		End If
11500:	Next iCont
		
11505:	If wQbr > 2 Then
11510:		For iCont = 0 To opCriQbr.Count - 1
11515:			If opCriQbr(iCont).Value Then
11520:				wQbr = wQbr + iCont
11525:				Exit For
11530:			End If
11535:		Next 
11540:	End If
		
11545:	sTituloSub = "Resumo por "
11550:	Select Case wQbr
			' wQbr is the index of the chosen optQbr. From index 3 on, the index of the chosen
			' opCriQbr is added, so 3 is lotação, 4 GPS, 5 cost center, 6 result center and 7
			' team. Every case adds three subreports, earnings, deductions and auxiliary bases,
			' each with the main selection formula. The names must match subreports inside the
			' .rpt file.
			Case 1 'Empresa
11555:			oSubRel = New CRRelMgr80.CRSubRelatorio
11560:			oSubRel.SeletionFormula = sWhereEmp
11565:			oSubRel.Nome = "SubRelRubricasProventosEmpresa"
11570:			Report1.AddSubRelatorio(oSubRel)
11575:			oSubRel = New CRRelMgr80.CRSubRelatorio
11580:			oSubRel.SeletionFormula = sWhereEmp
11585:			oSubRel.Nome = "SubRelRubricasDescontosEmpresa"
11590:			Report1.AddSubRelatorio(oSubRel)
11595:			oSubRel = New CRRelMgr80.CRSubRelatorio
11600:			oSubRel.SeletionFormula = sWhereEmp
11605:			oSubRel.Nome = "SubRelRubricasBasesAuxiliaresEmpresa"
11610:			Report1.AddSubRelatorio(oSubRel)
11615:			sTituloSub = sTituloSub & "Empresa "
			' Branch breakdown. It does not itself add a branch filter; that filter comes only
			' from optOpc(2) or optOpc(3).
			Case 2 'Filial
11620:			oSubRel = New CRRelMgr80.CRSubRelatorio
11625:			oSubRel.SeletionFormula = sWhereEmp
11630:			oSubRel.Nome = "SubRelRubricasProventosFilial"
11635:			Report1.AddSubRelatorio(oSubRel)
11640:			oSubRel = New CRRelMgr80.CRSubRelatorio
11645:			oSubRel.SeletionFormula = sWhereEmp
11650:			oSubRel.Nome = "SubRelRubricasDescontosFilial"
11655:			Report1.AddSubRelatorio(oSubRel)
11660:			oSubRel = New CRRelMgr80.CRSubRelatorio
11665:			oSubRel.SeletionFormula = sWhereEmp
11670:			oSubRel.Nome = "SubRelRubricasBasesAuxiliaresFilial"
11675:			Report1.AddSubRelatorio(oSubRel)
11680:			sTituloSub = sTituloSub & "Filial "
			' Lotação and team use the same subreports; only the title text differs.
			Case 3, 7 'Lotação e Time
11685:			oSubRel = New CRRelMgr80.CRSubRelatorio
11690:			oSubRel.SeletionFormula = sWhereEmp
11695:			oSubRel.Nome = "SubRelRubricasProventosLotacao"
11700:			Report1.AddSubRelatorio(oSubRel)
11705:			oSubRel = New CRRelMgr80.CRSubRelatorio
11710:			oSubRel.SeletionFormula = sWhereEmp
11715:			oSubRel.Nome = "SubRelRubricasDescontosLotacao"
11720:			Report1.AddSubRelatorio(oSubRel)
11725:			oSubRel = New CRRelMgr80.CRSubRelatorio
11730:			oSubRel.SeletionFormula = sWhereEmp
11735:			oSubRel.Nome = "SubRelRubricasBasesAuxiliaresLotacao"
11740:			Report1.AddSubRelatorio(oSubRel)
11745:			If wQbr = 3 Then
					' wQbr 3 comes from opCriQbr(0).
					sTituloSub = sTituloSub & "Lotação "
				Else
					' wQbr 7 comes from opCriQbr(4).
					sTituloSub = sTituloSub & "Time "
				End If
			' This breakdown, optQbr(3) with opCriQbr(1), is one of the two for which GPS values
			' were refreshed before printing.
			Case 4 'GPS
11750:			oSubRel = New CRRelMgr80.CRSubRelatorio
11755:			oSubRel.SeletionFormula = sWhereEmp
11760:			oSubRel.Nome = "SubRelRubricasProventosGps"
11765:			Report1.AddSubRelatorio(oSubRel)
11770:			oSubRel = New CRRelMgr80.CRSubRelatorio
11775:			oSubRel.SeletionFormula = sWhereEmp
11780:			oSubRel.Nome = "SubRelRubricasDescontosGps"
11785:			Report1.AddSubRelatorio(oSubRel)
11790:			oSubRel = New CRRelMgr80.CRSubRelatorio
11795:			oSubRel.SeletionFormula = sWhereEmp
11800:			oSubRel.Nome = "SubRelRubricasBasesAuxiliaresGps"
11805:			Report1.AddSubRelatorio(oSubRel)
11810:			sTituloSub = sTituloSub & "GPS "
			' Cost center, from optQbr(3) plus opCriQbr(2).
			Case 5 'Centro de Custo
11815:			oSubRel = New CRRelMgr80.CRSubRelatorio
11820:			oSubRel.SeletionFormula = sWhereEmp
11825:			oSubRel.Nome = "SubRelRubricasProventosCentroCusto"
11830:			Report1.AddSubRelatorio(oSubRel)
11835:			oSubRel = New CRRelMgr80.CRSubRelatorio
11840:			oSubRel.SeletionFormula = sWhereEmp
11845:			oSubRel.Nome = "SubRelRubricasDescontosCentroCusto"
11850:			Report1.AddSubRelatorio(oSubRel)
11855:			oSubRel = New CRRelMgr80.CRSubRelatorio
11860:			oSubRel.SeletionFormula = sWhereEmp
11865:			oSubRel.Nome = "SubRelRubricasBasesAuxiliaresCentroCusto"
11870:			Report1.AddSubRelatorio(oSubRel)
11875:			sTituloSub = sTituloSub & "Centro de Custo "
			' Result center, from optQbr(3) plus opCriQbr(3).
			Case 6 'Centro de Resultado
11880:			oSubRel = New CRRelMgr80.CRSubRelatorio
11885:			oSubRel.SeletionFormula = sWhereEmp
11890:			oSubRel.Nome = "SubRelRubricasProventosCentroResultado"
11895:			Report1.AddSubRelatorio(oSubRel)
11900:			oSubRel = New CRRelMgr80.CRSubRelatorio
11905:			oSubRel.SeletionFormula = sWhereEmp
11910:			oSubRel.Nome = "SubRelRubricasDescontosCentroResultado"
11915:			Report1.AddSubRelatorio(oSubRel)
11920:			oSubRel = New CRRelMgr80.CRSubRelatorio
11925:			oSubRel.SeletionFormula = sWhereEmp
11930:			oSubRel.Nome = "SubRelRubricasBasesAuxiliaresCentroResultado"
11935:			Report1.AddSubRelatorio(oSubRel)
11940:			sTituloSub = sTituloSub & "Centro de Resultado "
11945:	End Select
		
11950:	sTituloSub = sTituloSub & If(vFolha(1).CaracFolha <> 0, CR_fCaracFolhaLit(vFolha(1).CaracFolha, vFolha(1).TipoFolha), "")
		
11955:	sSubTitulo = ""
11960:	sSubTitulo = sSubTitulo & "Competência: " & VB.Right(CRLib80.CRBiblioteca.GetTextBoxValue(mskCompetIni), 2) & "/" & VB.Left(CRLib80.CRBiblioteca.GetTextBoxValue(mskCompetIni), 4)
11965:	If CRLib80.CRBiblioteca.GetTextBoxValue(mskCompetIni) <> CRLib80.CRBiblioteca.GetTextBoxValue(mskCompetFim) Then
11970:		sSubTitulo = sSubTitulo & " a " & VB.Right(CRLib80.CRBiblioteca.GetTextBoxValue(mskCompetFim), 2) & "/" & VB.Left(CRLib80.CRBiblioteca.GetTextBoxValue(mskCompetFim), 4)
11975:	End If
		
11980:	Report1.SetFormula("OptTipoRelatorio = 0", 0)
11985:	Report1.SetFormula("OptQbr = " & wQbr, 1)
11990:	Report1.SetFormula("Titulo = '" & sTituloSub & "'", 2)
11995:	Report1.SetFormula("TituloSub = '" & sSubTitulo & "'", 3)
12000:	Report1.SetFormula("FolhasSelecionadas = '" & sFolhasSel & "'", 4)
12005:	Report1.SetFormula("MoedaAlternativa = '" & sMoedaAlt & "'", 5)
12010:	Report1.SetFormula("SubDivisaoIni = " & iSubDivisaoIni, 6)
12015:	Report1.SetFormula("SubDivisaoFim = " & iSubDivisaoFim, 7)
12020:	Report1.SetFormula("Cotacao = " & sCotacao, 8)
		' Slot 9 follows the formulas set in slots 0 to 8. The report gets 1 only for the team
		' breakdown, because OptQbr 7 shares the lotação subreports with OptQbr 3 and needs
		' another way to tell them apart.
		If wQbr <> 7 Then
			' This branch is also reached when wQbr is 0, as when optQbr(0) is chosen or no option
			' is set. In that case no Case above matched, so no subreport was added, and the title
			' is just "Resumo por " plus the characteristic of the first payroll.
			Report1.SetFormula("I_PacRelTime= 0", 9)
		Else
			' Only wQbr 7, meaning optQbr(3) together with opCriQbr(4), reaches this line. When
			' optOpc(3) is also set, the selection formula carries the fihCodTime filter built
			' from txNomeCentroCusto.
			Report1.SetFormula("I_PacRelTime= 1", 9)
		End If
		
12025:	If Not Report1.Action(1) Then
			' A failed Action(1) is reported with the report's own code and message and does not
			' jump to L1. Execution then falls through to L0. The returned value is not used.
			Dim hTmp As Short
12030:		hTmp = oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
12035:	End If
		
' Both the normal path and the error handler arrive here, so the GPS values refreshed before
' printing are reset whether or not the print succeeded, and the cursor is restored. The condition
' must stay identical to the one guarding CR_f76AtualizaValoresGPS above. Exits taken during
' validation never reach this point.
L0: 
12045:	If F_Opcoes.RetencaoGpsCompet Then
12050:		If (optQbr(1).Value And opTpRes(0).Value) Or (optQbr(3).Value And opTpRes(0).Value And opCriQbr(1).Value) Then
12055:			If optOpc(0).Value Then
12060:				bStatus = oModObj.CR_f76InicializaValoresGPS("", sAnoCompetIni, sAnoCompetFim)
12065:			Else
12070:				bStatus = oModObj.CR_f76InicializaValoresGPS(HSIS.CodEmpresa, sAnoCompetIni, sAnoCompetFim)
12075:			End If
12080:		End If
12085:	End If
12090:	MousePointer = vbDefault
12095:	Exit Sub
		
' Erl reports the numbered line that raised the error. Resume L0, rather than Exit Sub, is what
' makes the GPS reset and the cursor restore still run after a failure.
L1: 
		' The returned value is not used.
		Dim hTmp2 As Short
12105:	hTmp2 = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "sImprime - Linha: " & CStr(Erl), 0)
12110:	Resume L0
	End Sub
End Class
