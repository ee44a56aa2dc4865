' Checks the screen's inputs, then builds a Crystal Reports selection formula and a set of
' numbered report formulas, picks a report file, and either prints the report or exports it to a
' text file. The filter is assembled step by step in one string from several parts: company,
' branch, lotação, cost-center, GPS or time, then the rubric group, the sheets ticked in grCot,
' the payment dates and the library restriction. In group mode, oGrupam's subgroup set is rebuilt
' with MontaSet before each of five passes, because each pass reads it to the end with LeProximo.
' Formula slot indexes are fixed numbers, shifted by nTamCab in the 19-column layout, so they must
' match the report files chosen at the end.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports ADODB
Partial Friend Class f76ResumosGrupoRubricasImp2
	Inherits VBLibrary.VB6Form
	
	''' <summary>
	''' Runs in a fixed order: validation, derived values, filter string, formulas, report file,
	''' output. The early Exit Subs before the hourglass is set leave the pointer unchanged. The
	''' later ones reset it themselves.
	''' </summary>
	Private Sub sImprime()
		' bPacRel and iQtdeLot are only filled by CR_f76LotacaoPosInicQtde in the CST0003
		' subdivision branch. Otherwise they stay 0 and are still sent as the PosIniLot and
		' QtdePosLot formulas.
		Dim bPacRel As Short
		Dim iPosIniLot As Short
		Dim nTamCab As Short
		Dim iQtdePosLot As Short
		Dim iQtdeLot As Short
		Dim fil1 As Short
		Dim fil2 As Short
		On Error GoTo ErrorHandler
		Dim deteste As Double
		Dim i As Short
		Dim ii As Short
		Dim d2 As Short
		Dim j As Short
		Dim resp As String
		Dim dd As String = ""
		Dim cc As String = ""
		Dim rr As String = ""
		Dim lin As String = ""
		Dim oRsD As ADODB.Recordset
		Dim iRetorno As Short
		
		' Both competence fields must validate. The first one that fails gets focus, and nothing
		' is printed.
		If CR77Lib.oLib.CR_fValidaCompetencia(txeCompet(0).Text) <> CRLib80.crEnumValCompetencia.CR_VC_OK Then
			CR77Lib.oErr.CR_Msg(535, 16, "Crítica")
			txeCompet(0).SetFocus()
			Exit Sub
		End If
		If CR77Lib.oLib.CR_fValidaCompetencia(txeCompet(1).Text) <> CRLib80.crEnumValCompetencia.CR_VC_OK Then
			CR77Lib.oErr.CR_Msg(535, 16, "Crítica")
			txeCompet(1).SetFocus()
			Exit Sub
		End If
		
		' Group mode (opRel(0)) needs a group denomination, because it becomes the report title
		' and selects wgCodGrupo's subgroups.
		If (opRel(0).Value = True) AndAlso (VB.Trim(txDenomGrupo.Text) = "") Then
			CR77Lib.oErr.CR_Msg(24, 16, "Crítica")
			cmdPLst(4).SetFocus()
			Exit Sub
		End If
		
		If opEstrLot(1).Value = True Then
			If txSubDvLot.Text = "" Then
				CR77Lib.oErr.CR_Msg(449, 16, "Crítica")
				cmdPLst(1).SetFocus()
				Exit Sub
			End If
			' iPosIniLot is the number of positions of the chosen lotação subdivision. Later it is
			' the prefix length for the startswith filter and the NroPosLot formula.
			iPosIniLot = CR77Lib.oModObj.CR_f76LotacaoNroPosicoes((nroPrm))
		End If
		
		If opEstrCC(1).Value = True Then
			If txSubDvCC.Text = "" Then
				CR77Lib.oErr.CR_Msg(449, 16, "Crítica")
				cmdPLst(5).SetFocus()
				Exit Sub
			End If
			' iQtdePosLot plays the same role for the cost-center subdivision: prefix length of
			' txNomeCentroCusto and the NroPosLot value.
			iQtdePosLot = CR77Lib.oModObj.CR_fNroPosCCu(nroPrmCC)
		End If
		
		' A nonzero return means the edit mask could not be read, so printing stops with its own
		' message.
		If CR77Lib.oModObj.CR_fGetMascEdicao(4, "global", CgcMask, CgcFormat) > 0 Then
			CR77Lib.oErr.CR_Msg(30, 16, "Crítica")
			Exit Sub
		End If
		If CR77Lib.oModObj.CR_fGetMascEdicao(5, "global", CeiMask, CeiFormat) > 0 Then
			CR77Lib.oErr.CR_Msg(31, 16, "Crítica")
			Exit Sub
		End If
		
		' Turns the format into a display pattern of up to 30 characters. It stops at the first
		' space, turns '@' into 'X', drops backslashes and copies everything else. For example,
		' "@@\.@@@" becomes "XX.XXX".
		For d2 = 1 To 30
			resp = VB.Mid(CgcFormat, d2, 1)
			If resp = " " Then
				Exit For
			ElseIf resp = "@" Then
				dd = dd & "X"
			ElseIf resp <> "\" Then
				dd = dd & VB.Mid(CgcFormat, d2, 1)
			End If
		Next
		
		For d2 = 1 To 30
			resp = VB.Mid(CeiFormat, d2, 1)
			If resp = " " Then
				Exit For
			ElseIf resp = "@" Then
				cc = cc & "X"
			ElseIf resp <> "\" Then
				cc = cc & VB.Mid(CeiFormat, d2, 1)
			End If
		Next
		
		' First pass only counts the rows whose column 2 shows the picOk picture. Row 0 is skipped
		' as the header. The arrays are then sized so that indexes 1..i are used.
		j = grCot.Rows - 1
		i = 0
		For d2 = 1 To j
			grCot.Row = d2
			grCot.Col = 2
			If grCot.CellPicture Is picOk.Picture Then i = i + 1
		Next
		
		ReDim vtCodFolha(i)
		ReDim vtCompetencia(i)
		ReDim vtCodFolhaSec(i)
		ReDim vtDtInicVigencia(i)
		ReDim vtDtFimVigencia(i)
		ReDim vtTpFol(i)
		ReDim vtCaracFolha(i)
		
		' Second pass fills the arrays from the same marked rows, in grid order, so each index i
		' describes one selected sheet.
		i = 0
		For ii = 1 To j
			grCot.Row = ii
			grCot.Col = 2
			If grCot.CellPicture Is picOk.Picture Then
				i = i + 1
				grCot.Col = 0
				' The sheet code is the text before the first '.' plus the last two characters.
				' For example, "001.05" gives "00105".
				d2 = VB.InStr(grCot.Text, ".")
				vtCodFolha(i) = VB.Left(grCot.Text, d2 - 1) & VB.Right(grCot.Text, 2)
				' rr ends up holding "code - description" of the last marked row. It only becomes
				' the default subtitle when exactly one row is marked.
				rr = grCot.Text
				grCot.Col = 1
				rr = rr & " - " & grCot.Text
				grCot.Col = 3
				' The competence keeps the part before '/' and the last two characters. For
				' example, "AB/CDEF" gives "ABEF".
				d2 = VB.InStr(grCot.Text, "/")
				vtCompetencia(i) = VB.Left(grCot.Text, d2 - 1) & VB.Right(grCot.Text, 2)
				grCot.Col = 4
				vtDtInicVigencia(i) = grCot.Text
				grCot.Col = 5
				vtDtFimVigencia(i) = grCot.Text
				grCot.Col = 6
				' d2 is reused here for the sheet type. The characteristic number is derived from
				' column 6's text together with that type.
				d2 = CR77Lib.oModObj.CR_fGetTipoFolha((CR77Lib.P_EmpTpFolha), VB.Trim(vtCodFolha(i)))
				vtTpFol(i) = d2
				vtCaracFolha(i) = CR77Lib.CR_fCaracFolhaNum((grCot.Text), d2)
			End If
		Next
		
		' From here on, j no longer holds the row count. It becomes the single-sheet flag: 1 when
		' exactly one sheet is marked, else 0. It feeds FlUnic and the subtitle default.
		If i = 0 Then
			CR77Lib.oErr.CR_Msg(267, 16, "Crítica")
			Exit Sub
		ElseIf i = 1 Then
			j = 1
		Else
			j = 0
		End If
		' The conversion factor defaults to 1. When an indicator code is given, the date and all
		' three numbers are required, and the factor is valor*mult/div. For example, 5.2*100/10 =
		' 52.
		deteste = 1
		If VB.Trim(txCodIndic.Text) <> "" Then
			If (Not VBLibrary.VB6Methods.IsDate6(txeDataCotac.Text)) Or (VB.Trim(txValorCotac.Text) = "") Or (VB.Trim(txMultiplCotac.Text) = "") Or (VB.Trim(txDivisCotac.Text) = "") Then
				CR77Lib.oErr.CR_Msg(273, 64, "Crítica")
				cmdCotacao.SetFocus()
				Exit Sub
			End If
			deteste = CDbl(txValorCotac.Text) * CDbl(txMultiplCotac.Text) / CDbl(txDivisCotac.Text)
		End If
		
		CR77LibRelats.CR_s77SetRPreviewDim(Report1, Me.Caption)
		
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
		
		' Logs the report on with the same data source and credentials as the application
		' connection.
		Report1.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)
		
		' cc is cleared here, so the filter string starts empty.
		cc = ""
		
		If (CR77LibLogin.HSIS.CustomID = "CST0003") And (Me.optOpc(3).Value = True) Then
			If Me.cbGrupo.Text <> "TODOS" Then
				resp = ""
				
				dd = "Select parEmpCodEmpresa FROM PARAMETRO_EMPRESA"
				dd = dd & " Where parEmpNroSequencial = 100"
				' Single quotes in the group name are doubled so the name stays inside the SQL
				' literal.
				dd = dd & " AND parEmpConteudoParam = '" & VB.Replace(Me.cbGrupo.Text, "'", "''") & "'"
				
				dd = dd & " ORDER BY parEmpCodEmpresa ASC"
				oRsD = CR77LibLogin.HSIS.BDConexao.Execute(dd)
				
				If Not oRsD.EOF Then
					resp = "{FICHAFINANC_HEADER.fihCodEmpresa} In ["
					Do While Not oRsD.EOF
						resp = resp & "'" & oRsD.Fields("parEmpCodEmpresa").Value & "',"
						oRsD.MoveNext()
					Loop
					
					' Removes the trailing comma left by the loop before closing the list with "]
					' AND ".
					resp = VB.Mid(resp, 1, VBLibrary.VB6Methods.Len6(resp) - 1) & "] AND "
				End If
				oRsD.Close()
				
				cc = resp
			End If
		ElseIf Not Me.optOpc(3).Value Then
			' When optOpc(3) is not chosen, the filter is limited to the logged-in company and
			' ends in "AND", which the later steps rely on.
			cc = "{FICHAFINANC_HEADER.fihCodEmpresa} = '" & CR77LibLogin.HSIS.CodEmpresa & "' AND"
		End If
		
		' optOpc(1) filters by branch only. optOpc(2) adds one breakdown criterion chosen by
		' opCriQbr.
		If Me.optOpc(1).Value = True Then
			cc = cc & " {FICHAFINANC_HEADER.fihNroFilial} = " & cbFilial.ItemData(cbFilial.ListIndex)
		ElseIf Me.optOpc(2).Value = True Then
			If (Me.opCriQbr(0).Value = True) Then
				If (Me.opEstrLot(0).Value = True) Then
					cc = cc & " {FICHAFINANC_HEADER.fihNroFilial} = " & cbFilial.ItemData(cbFilial.ListIndex)
					' An empty accumulated list becomes ="" rather than an empty IN [] list, so
					' only blank codes match.
					If VB.Trim(sLotacAcm) <> "" Then
						cc = cc & " AND {FICHAFINANC_HEADER.fihCodLotacao} IN [" & sLotacAcm & "]"
					Else
						cc = cc & " AND {FICHAFINANC_HEADER.fihCodLotacao} =''"
					End If
				Else
					cc = cc & " {FICHAFINANC_HEADER.fihNroFilial} = " & cbFilial.ItemData(cbFilial.ListIndex)
					' Outside CST0003 the lotação must start with the first iPosIniLot characters
					' of sLotac. For CST0003 with chkSubDiv, a slice is compared instead: with
					' bPacRel 3, iQtdeLot 2 and sLotac "AB12CD", Mid gives "12". CST0003 without
					' chkSubDiv adds no lotação condition.
					If (CR77LibLogin.HSIS.CustomID <> "CST0003") Then
						cc = cc & " AND {FICHAFINANC_HEADER.fihCodLotacao} startswith '" & VB.Left(sLotac, iPosIniLot) & "'"
					ElseIf chkSubDiv.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
						CR77Lib.oModObj.CR_f76LotacaoPosInicQtde((nroPrm), bPacRel, iQtdeLot)
						cc = cc & " AND Trim(Mid({FICHAFINANC_HEADER.fihCodLotacao}," & bPacRel & "," & iQtdeLot & ")) = '" & VB.Trim(VB.Mid(sLotac, bPacRel, iQtdeLot)) & "'"
					End If
				End If
			ElseIf (Me.opCriQbr(2).Value = True) Then
				If (Me.opEstrCC(0).Value = True) Then
					cc = cc & " {FICHAFINANC_HEADER.fihNroFilial} = " & cbFilial.ItemData(cbFilial.ListIndex)
					cc = cc & " AND {MAPA_CUSTO.mapCodCentroCusto} IN [" & sCCustAcm & "]"
				Else
					cc = cc & " {FICHAFINANC_HEADER.fihNroFilial} = " & cbFilial.ItemData(cbFilial.ListIndex)
					cc = cc & " AND {MAPA_CUSTO.mapCodCentroCusto} startswith '" & VB.Left(txNomeCentroCusto.Text, iQtdePosLot) & "'"
				End If
			ElseIf (Me.opCriQbr(1).Value = True) Then
				cc = cc & " {FICHAFINANC_HEADER.fihNroFilial} = " & cbFilial.ItemData(cbFilial.ListIndex)
				cc = cc & " AND {FICHAFINANC_HEADER.fihCodGrps} IN [" & sGPSAcm & "]"
			ElseIf (Me.opCriQbr(3).Value = True) Then
				cc = cc & " {FICHAFINANC_HEADER.fihNroFilial} = " & cbFilial.ItemData(cbFilial.ListIndex)
				If VB.Trim(sLotacAcm) <> "" Then
					cc = cc & " AND {FICHAFINANC_HEADER.fihCodTime} IN [" & sLotacAcm & "]"
				Else
					cc = cc & " AND {FICHAFINANC_HEADER.fihCodTime} =''"
				End If
			End If
		End If
		
		If Me.opRel(0).Value = True Then
			' With optOpc 1 or 2, cc ends with a condition and needs " AND " here. With 0 or 3, it
			' already ends in AND or is empty.
			If (Me.optOpc(0).Value = False) And (Me.optOpc(3).Value = False) Then cc = cc & " AND "
			cc = cc & " {GRUPAMENTO_RUBRICA.grrCodGrupo} = " & wgCodGrupo
			' The subgroup limit follows the layout: codes below 12 for the 11-column report,
			' below 20 for the 19-column or export layouts.
			If (chk19Colunas.Value = 0) And (chkExpAbs.Value = 0) Then
				cc = cc & " and {GRUPAMENTO_RUBRICA.grrCodSubGrupo} < 12"
			Else
				cc = cc & " and {GRUPAMENTO_RUBRICA.grrCodSubGrupo} < 20"
			End If
		End If
		
		' Strips a trailing "AND", then appends exactly one " AND " if anything remains. For
		' example, "X = '1' AND" becomes "X = '1' AND ".
		If VB.Trim(cc) <> "" And UCase(VB.Right(VB.Trim(cc), 3)) = "AND" Then cc = VB.Mid(VB.RTrim(cc), 1, VBLibrary.VB6Methods.Len6(VB.RTrim(cc)) - 3)
		If VB.Trim(cc) <> "" Then cc = cc & " AND "
		For i = 1 To VBLibrary.VB6ArrayMethods.UBound6(vtCodFolha, 1)
			If i = 1 Then
				cc = cc & " (({FICHAFINANC_HEADER.fihTipoFolhaSecund} = '" & vtCodFolha(i) & "'"
				cc = cc & " AND {FICHAFINANC_HEADER.fihDataCompet} = " & vtCompetencia(i)
				' For type 2 sheets, the validity start and end dates are not matched.
				If vtTpFol(i) <> 2 Then
					cc = cc & " AND {FICHAFINANC_HEADER.fihDtInicVigencia} = Date(" & VB.Year(vtDtInicVigencia(i)) & "," & VB.Month(vtDtInicVigencia(i)) & "," & VB.Day(vtDtInicVigencia(i)) & ")"
					cc = cc & " AND {FICHAFINANC_HEADER.fihDtFimVigencia} = Date(" & VB.Year(vtDtFimVigencia(i)) & "," & VB.Month(vtDtFimVigencia(i)) & "," & VB.Day(vtDtFimVigencia(i)) & ")"
				End If
				cc = cc & " AND {FICHAFINANC_HEADER.fihCaracFolha} = " & vtCaracFolha(i) & ")"
			Else
				cc = cc & " OR ({FICHAFINANC_HEADER.fihTipoFolhaSecund} = '" & vtCodFolha(i) & "'"
				cc = cc & " AND {FICHAFINANC_HEADER.fihDataCompet} = " & vtCompetencia(i)
				If vtTpFol(i) <> 2 Then
					cc = cc & " AND {FICHAFINANC_HEADER.fihDtInicVigencia} = Date(" & VB.Year(vtDtInicVigencia(i)) & "," & VB.Month(vtDtInicVigencia(i)) & "," & VB.Day(vtDtInicVigencia(i)) & ")"
					cc = cc & " AND {FICHAFINANC_HEADER.fihDtFimVigencia} = Date(" & VB.Year(vtDtFimVigencia(i)) & "," & VB.Month(vtDtFimVigencia(i)) & "," & VB.Day(vtDtFimVigencia(i)) & ")"
				End If
				cc = cc & " AND {FICHAFINANC_HEADER.fihCaracFolha} = " & vtCaracFolha(i) & ")"
			End If
		Next
		
		If VBLibrary.VB6ArrayMethods.UBound6(vtCodFolha, 1) > 0 Then cc = cc & ")"
		
		' The payment-date range is only added when both fields hold dates. Either one alone is
		' ignored.
		If CR77Lib.oLib.CR_fIsDate(txDataPgto(0).Text) And CR77Lib.oLib.CR_fIsDate(txDataPgto(1).Text) Then
			cc = cc & " AND ({FICHAFINANC_HEADER.fihDataPagto} >= Date(" & VB.Year(txDataPgto(0).Text) & "," & VB.Month(txDataPgto(0).Text) & "," & VB.Day(txDataPgto(0).Text) & ")"
			cc = cc & " AND {FICHAFINANC_HEADER.fihDataPagto} <= Date(" & VB.Year(txDataPgto(1).Text) & "," & VB.Month(txDataPgto(1).Text) & "," & VB.Day(txDataPgto(1).Text) & "))"
		End If
		
		' Appends the restriction fragment the library builds for the company, branch and lotação
		' fields.
		cc = cc & CR77Lib.CR_GetSqlRelRestricao(CR77LibLogin.HSIS.CodEmpresa, "{FICHAFINANC_HEADER.fihNroFilial}", "{FICHAFINANC_HEADER.fihCodLotacao}", CR77Lib.oModObj.CR_TipoRestricao)
		
		Report1.SelectionFormula = cc
		
		' The second argument is the slot index in the report's formula list. The formula names
		' must exist in the chosen report file.
		Report1.SetFormula("NomEmpr= '" & CR77LibLogin.HSIS.NomeEmpresa & "'", 0)
		Report1.SetFormula("DtCompetAux= '" & txeCompet.Item(0).Text & " a " & txeCompet.Item(1).Text & "'", 1)
		' The factor is passed unformatted so the report receives a plain number.
		Report1.SetFormula("Cotacao= " & CR77Lib.oLib.CR_DesformatVlr((deteste)), 2)
		Report1.SetFormula("FlUnic= " & j, 3)
		If Me.OptAb(0).Value = True Then
			Report1.SetFormula("ImpNom= 'N'", 4)
			Report1.SetFormula("AnaSin= 'S'", 5)
		Else
			Report1.SetFormula("ImpNom= 'S'", 4)
			Report1.SetFormula("AnaSin= 'A'", 5)
		End If
		
		' opRes chooses the summary level: company only, branch, or branch plus lotação. In the
		' last case ChkDesprezaFilial can still hide the branch.
		If Me.opRes(0).Value = True Then
			Report1.SetFormula("ImpFil= 'N'", 6)
			Report1.SetFormula("ImpLot= 'N'", 7)
			Report1.SetFormula("TpRes= 0", 8)
		ElseIf Me.opRes(1).Value = True Then
			Report1.SetFormula("ImpFil= 'S'", 6)
			Report1.SetFormula("ImpLot= 'N'", 7)
			Report1.SetFormula("TpRes= 1", 8)
		Else
			If (Me.ChkDesprezaFilial.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked) Then
				Report1.SetFormula("ImpFil= 'N'", 6)
			Else
				Report1.SetFormula("ImpFil= 'S'", 6)
			End If
			Report1.SetFormula("ImpLot= 'S'", 7)
			Report1.SetFormula("TpRes= 2", 8)
		End If
		
		' EstrLot 1 uses the full structure and clears slot 10. EstrLot 2 passes the subdivision's
		' position count.
		If Me.opRes(2).Value = True Then
			If Me.opCriQbr(0).Value Then
				If Me.opEstrLot(0).Value = True Then
					Report1.SetFormula("EstrLot= 1", 9)
					Report1.SetFormula("", 10)
				Else
					Report1.SetFormula("EstrLot= 2", 9)
					Report1.SetFormula("NroPosLot= " & iPosIniLot, 10)
				End If
			ElseIf Me.opCriQbr(2).Value Then
				If Me.opEstrCC(0).Value = True Then
					Report1.SetFormula("EstrLot= 1", 9)
					Report1.SetFormula("", 10)
				Else
					Report1.SetFormula("EstrLot= 2", 9)
					Report1.SetFormula("NroPosLot= " & iQtdePosLot, 10)
					Report1.SetFormula("NomeEstrLot= '" & txSubDvCC.Text & "'", 11)
				End If
			ElseIf Me.opCriQbr(1).Value Then
				Report1.SetFormula("EstrLot= 1", 9)
				Report1.SetFormula("", 10)
			Else
				Report1.SetFormula("EstrLot= 1", 9)
				Report1.SetFormula("", 10)
			End If
		Else
			Report1.SetFormula("", 9)
			Report1.SetFormula("", 10)
		End If
		
		If opOrdem(0).Value Then
			Report1.SetFormula("OrdemQuebra= 1", 12)
		ElseIf opOrdem(1).Value Then
			Report1.SetFormula("OrdemQuebra= 2", 12)
		ElseIf opOrdem(2).Value Then
			Report1.SetFormula("OrdemQuebra= 3", 12)
			' A second SetFormula on slot 12 replaces the first, so ChkAgrupCPF turns ordering 3
			' into 5.
			If ChkAgrupCPF.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
				Report1.SetFormula("OrdemQuebra= 5", 12)
			End If
		Else
			Report1.SetFormula("OrdemQuebra= 4", 12)
		End If
		
		' Each of the five passes resets company, group and TotalSet and calls MontaSet again,
		' because the previous pass read the set to its end. A nonzero Retorno right after
		' MontaSet means no subgroups, and printing is aborted.
		If Me.opRel(0).Value = True Then
			Report1.SetFormula("Titulo= '" & VB.Trim(txDenomGrupo.Text) & "'", 13)
			
			oGrupam.CodEmpresa = CR77Lib.P_EmpRubrica
			oGrupam.CodGrupo = wgCodGrupo
			oGrupam.TotalSet = True
			oGrupam.MontaSet()
			If oGrupam.Retorno Then
				VBLibrary.VB6Methods.MsgBox6("Não há subgrupos cadastrados para o grupo selecionado", MsgBoxStyle.Critical, "Critica")
				Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
				Exit Sub
			End If
			
			If (chk19Colunas.Value = 0) And (chkExpAbs.Value = 0) Then
				Do While oGrupam.Retorno = 0
					' The loop exits at the first subgroup code above the layout's limit, so only
					' header slots up to the limit are written.
					If oGrupam.CodSubGrupo > 11 Then Exit Do
					' Slot = CodSubGrupo+13, so subgroup 1 goes to slot 14 and subgroup 11 to slot
					' 24. Names here are unpadded, as in "Cabec1", and cut to 20 characters. In
					' the other layout they are padded, as in "Cabec01", and kept whole.
					Report1.SetFormula("Cabec" & oGrupam.CodSubGrupo & "= '" & VB.Trim(VB.Left(oGrupam.DenomGrupamento, 20)) & "'", oGrupam.CodSubGrupo + 13)
					oGrupam.LeProximo()
				Loop
			Else
				Do While oGrupam.Retorno = 0
					If oGrupam.CodSubGrupo > 19 Then Exit Do
					Report1.SetFormula("Cabec" & VB.Right("00" & oGrupam.CodSubGrupo, 2) & "= '" & VB.Trim(oGrupam.DenomGrupamento) & "'", oGrupam.CodSubGrupo + 13)
					oGrupam.LeProximo()
				Loop
			End If
			
			oGrupam.CodEmpresa = CR77Lib.P_EmpRubrica
			oGrupam.CodGrupo = wgCodGrupo
			oGrupam.TotalSet = True
			oGrupam.MontaSet()
			If oGrupam.Retorno Then
				VBLibrary.VB6Methods.MsgBox6("Não há subgrupos cadastrados para o grupo selecionado", MsgBoxStyle.Critical, "Critica")
				Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
				Exit Sub
			End If
			
			If (chk19Colunas.Value = 0) And (chkExpAbs.Value = 0) Then
				Do While oGrupam.Retorno = 0
					If oGrupam.CodSubGrupo > 11 Then Exit Do
					
					' Only subgroups with a non-blank Reserva get a value formula. The others keep
					' the report's own definition.
					If VB.Trim(oGrupam.Reserva) <> "" Then
						If chkTotal.Value = 0 Then
							' TNValor goes to slots 26..36 here and 33..51 in the 19-column
							' layout. chkTotal decides whether fMontaFormula or fMontaFormulaEsp
							' builds the text.
							Report1.SetFormula("TNValor" & oGrupam.CodSubGrupo & "= " & fMontaFormula("TNValor", oGrupam.CodSubGrupo, oGrupam.Reserva), oGrupam.CodSubGrupo + 25)
						Else
							Report1.SetFormula("TNValor" & oGrupam.CodSubGrupo & "= " & fMontaFormulaEsp("TNValor", oGrupam.CodSubGrupo, oGrupam.Reserva), oGrupam.CodSubGrupo + 25)
						End If
					End If
					oGrupam.LeProximo()
				Loop
			Else
				Do While oGrupam.Retorno = 0
					If oGrupam.CodSubGrupo > 19 Then Exit Do
					If VB.Trim(oGrupam.Reserva) <> "" Then
						If chkTotal.Value = 0 Then
							Report1.SetFormula("TNValor" & VB.Right("00" & oGrupam.CodSubGrupo, 2) & "= " & fMontaFormula("TNValor", oGrupam.CodSubGrupo, oGrupam.Reserva), oGrupam.CodSubGrupo + 32)
						Else
							Report1.SetFormula("TNValor" & VB.Right("00" & oGrupam.CodSubGrupo, 2) & "= " & fMontaFormulaEsp("TNValor", oGrupam.CodSubGrupo, oGrupam.Reserva), oGrupam.CodSubGrupo + 32)
						End If
					End If
					oGrupam.LeProximo()
				Loop
			End If
			
			oGrupam.CodEmpresa = CR77Lib.P_EmpRubrica
			oGrupam.CodGrupo = wgCodGrupo
			oGrupam.TotalSet = True
			oGrupam.MontaSet()
			If oGrupam.Retorno Then
				VBLibrary.VB6Methods.MsgBox6("Não há subgrupos cadastrados para o grupo selecionado", MsgBoxStyle.Critical, "Critica")
				Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
				Exit Sub
			End If
			
			If (chk19Colunas.Value = 0) And (chkExpAbs.Value = 0) Then
				Do While oGrupam.Retorno = 0
					If oGrupam.CodSubGrupo > 11 Then Exit Do
					
					If VB.Trim(oGrupam.Reserva) <> "" Then
						If chkTotal.Value = 1 Then
							' TLValor is only set when chkTotal is 1: slots 38..48, or 52..70 in
							' the wide layout.
							Report1.SetFormula("TLValor" & oGrupam.CodSubGrupo & "= " & fMontaFormulaEsp("TLValor", oGrupam.CodSubGrupo, oGrupam.Reserva), oGrupam.CodSubGrupo + 37)
						End If
					End If
					oGrupam.LeProximo()
				Loop
			Else
				Do While oGrupam.Retorno = 0
					If oGrupam.CodSubGrupo > 19 Then Exit Do
					If VB.Trim(oGrupam.Reserva) <> "" Then
						If chkTotal.Value = 1 Then
							Report1.SetFormula("TLValor" & VB.Right("00" & oGrupam.CodSubGrupo, 2) & "= " & fMontaFormulaEsp("TLValor", oGrupam.CodSubGrupo, oGrupam.Reserva), oGrupam.CodSubGrupo + 51)
						End If
					End If
					oGrupam.LeProximo()
				Loop
			End If
			
			oGrupam.CodEmpresa = CR77Lib.P_EmpRubrica
			oGrupam.CodGrupo = wgCodGrupo
			oGrupam.TotalSet = True
			oGrupam.MontaSet()
			If oGrupam.Retorno Then
				VBLibrary.VB6Methods.MsgBox6("Não há subgrupos cadastrados para o grupo selecionado", MsgBoxStyle.Critical, "Critica")
				Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
				Exit Sub
			End If
			
			If (chk19Colunas.Value = 0) And (chkExpAbs.Value = 0) Then
				Do While oGrupam.Retorno = 0
					If oGrupam.CodSubGrupo > 11 Then Exit Do
					If VB.Trim(oGrupam.Reserva) <> "" Then
						If chkTotal.Value = 1 Then
							' TFValor, again only with chkTotal: slots 50..60, or 71..89 in the
							' wide layout.
							Report1.SetFormula("TFValor" & oGrupam.CodSubGrupo & "= " & fMontaFormulaEsp("TFValor", oGrupam.CodSubGrupo, oGrupam.Reserva), oGrupam.CodSubGrupo + 49)
						End If
					End If
					oGrupam.LeProximo()
				Loop
			Else
				Do While oGrupam.Retorno = 0
					If oGrupam.CodSubGrupo > 19 Then Exit Do
					If VB.Trim(oGrupam.Reserva) <> "" Then
						If chkTotal.Value = 1 Then
							Report1.SetFormula("TFValor" & VB.Right("00" & oGrupam.CodSubGrupo, 2) & "= " & fMontaFormulaEsp("TFValor", oGrupam.CodSubGrupo, oGrupam.Reserva), oGrupam.CodSubGrupo + 70)
						End If
					End If
					oGrupam.LeProximo()
				Loop
			End If
			
			oGrupam.CodEmpresa = CR77Lib.P_EmpRubrica
			oGrupam.CodGrupo = wgCodGrupo
			oGrupam.TotalSet = True
			oGrupam.MontaSet()
			If oGrupam.Retorno Then
				VBLibrary.VB6Methods.MsgBox6("Não há subgrupos cadastrados para o grupo selecionado", MsgBoxStyle.Critical, "Critica")
				Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
				Exit Sub
			End If
			
			If (chk19Colunas.Value = 0) And (chkExpAbs.Value = 0) Then
				Do While oGrupam.Retorno = 0
					If oGrupam.CodSubGrupo > 11 Then Exit Do
					If VB.Trim(oGrupam.Reserva) <> "" Then
						If chkTotal.Value = 1 Then
							' TEValor, again only with chkTotal: slots 62..72, or 90..108 in the
							' wide layout.
							Report1.SetFormula("TEValor" & oGrupam.CodSubGrupo & "= " & fMontaFormulaEsp("TEValor", oGrupam.CodSubGrupo, oGrupam.Reserva), oGrupam.CodSubGrupo + 61)
						End If
					End If
					oGrupam.LeProximo()
				Loop
			Else
				Do While oGrupam.Retorno = 0
					If oGrupam.CodSubGrupo > 19 Then Exit Do
					If VB.Trim(oGrupam.Reserva) <> "" Then
						If chkTotal.Value = 1 Then
							Report1.SetFormula("TEValor" & VB.Right("00" & oGrupam.CodSubGrupo, 2) & "= " & fMontaFormulaEsp("TEValor", oGrupam.CodSubGrupo, oGrupam.Reserva), oGrupam.CodSubGrupo + 89)
						End If
					End If
					oGrupam.LeProximo()
				Loop
			End If
			
			' nTamCab moves every later slot past the wide layout's extra formulas. For example,
			' subTitulo goes to 74 normally and 110 in the wide layout.
			If (chk19Colunas.Value = 0) And (chkExpAbs.Value = 0) Then
				nTamCab = 0
			Else
				nTamCab = 36
			End If
			
			' With a single sheet and a blank subtitle, "code - description" is written into the
			' textbox, so it stays there for the next print.
			If j = 1 AndAlso subTitulo.Text = "" Then
				subTitulo.Text = rr
			End If
			Report1.SetFormula("subTitulo= '" & subTitulo.Text & "'", 74 + nTamCab)
			' opCriQbr 0 and 3 share the lotação reports and differ only in I_PacRelTime. The file
			' is "rrrgrr" for 11 columns, "rrrgrb" for 19, and "rrrgrs" for export without 19
			' columns.
			If (Me.opCriQbr(0).Value = True) Or (Me.opCriQbr(3).Value = True) Then
				Report1.SetFormula("P_CstGlb = '" & CR77LibLogin.HSIS.CustomID & "'", 75 + nTamCab)
				Report1.SetFormula("PosIniLot = " & (bPacRel), 76 + nTamCab)
				Report1.SetFormula("QtdePosLot = " & iQtdeLot, 77 + nTamCab)
				Report1.SetFormula("NPag = " & CInt(chkPagNova.Value), 78 + nTamCab)
				If Me.opCriQbr(0).Value = True Then
					Report1.SetFormula("I_PacRelTime= 0", 79 + nTamCab)
				Else
					Report1.SetFormula("I_PacRelTime= 1", 79 + nTamCab)
				End If
				If (chk19Colunas.Value = 0) And (chkExpAbs.Value = 0) Then
					Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrrgrr", False, 0)
				Else
					If (chk19Colunas.Value = 1) Then
						Report1.SetFormula("OptExporta = " & CInt(Me.ChkExpTxt.Value), 80 + nTamCab)
						Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrrgrb", False, 0)
					Else
						Report1.SetFormula("OptExporta = 1", 80 + nTamCab)
						Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrrgrs", False, 0)
					End If
				End If
			ElseIf Me.opCriQbr(2).Value = True Then
				Report1.SetFormula("QuebraMO = " & CInt(chkMO.Value), 75 + nTamCab)
				Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrrgrc", False, 0)
			ElseIf (Me.opCriQbr(1).Value = True) Then
				Report1.SetFormula("NPag = " & CInt(chkPagNova.Value), 75 + nTamCab)
				Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrrggp", False, 0)
			End If
		Else
			' Outside group mode, fixed slots 13..17 are used. nTamCab stays 0, so DesprezaFilial
			' later lands on slot 81.
			If CR77LibLogin.HSIS.CustomID = "CST0003" Then
				Report1.SetFormula("P_CstGlb = '" & CR77LibLogin.HSIS.CustomID & "'", 13)
				Report1.SetFormula("PosIniLot = " & (bPacRel), 14)
				Report1.SetFormula("QtdePosLot = " & iQtdeLot, 15)
			End If
			Report1.SetFormula("NPag = " & CInt(chkPagNova.Value), 16)
			If Me.opCriQbr(0).Value = True Then
				Report1.SetFormula("I_PacRelTime= 0", 17)
			Else
				Report1.SetFormula("I_PacRelTime= 1", 17)
			End If
			Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrflrr", False, 0)
		End If
		
		If Me.ChkDesprezaFilial.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
			Report1.SetFormula("DesprezaFilial= 1", 81 + nTamCab)
		Else
			Report1.SetFormula("DesprezaFilial= 0", 81 + nTamCab)
		End If
		
		' And binds tighter than Or. Export happens for (19 columns And ExpTxt) Or ExpAbs, and
		' every other case prints.
		If chk19Colunas.Value = 1 And ChkExpTxt.Value = 1 Or chkExpAbs.Value = 1 Then
			' The report is first exported as ASCII-delimited text to a fixed temporary file. The
			' user's chosen file is then written from it.
			Report1.PrintFileName = CR77LibLogin.HSIS.DiretorioTemp & "Tmp_rrrgrb_o.ttx"
			Report1.PrintFormatType = CRRelMgr80.crExpFormatType.crFTASCIIDelim
			If Not (Report1.Exporta(False)) Then
				iRetorno = CR77Lib.oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Exportação", 0)
			Else
				VBLibrary.VB6Methods.DoEvents6()
				With CR77LibConfig.oCmdDialog
					.DialogTitle = "Salva arquivo como"
					.Filter = "(*.txt)|*.txt"
					.FileName = "rrrgrb_o"
					.InitDir = CR77LibLogin.HSIS.DiretorioTemp
					' With CancelError set, cancelling the save dialog raises an error that goes
					' to the handler instead of returning.
					.CancelError = True
					.Action = 2
					If .FileName <> "" Then
						fil1 = VBLibrary.VB6FileMethods.FreeFile6(0)
						If System.IO.File.Exists(CR77LibLogin.HSIS.DiretorioTemp & "Tmp_rrrgrb_o.ttx") Then
							VBLibrary.VB6FileMethods.FileOpen6(fil1, CR77LibLogin.HSIS.DiretorioTemp & "Tmp_rrrgrb_o.ttx", OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
							fil2 = VBLibrary.VB6FileMethods.FreeFile6(0)
							VBLibrary.VB6FileMethods.FileOpen6(fil2, .FileName, OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)
							' Copies line by line, removing every double quote the delimited
							' export added. The temporary file is then deleted.
							Do While Not VBLibrary.VB6FileMethods.EOF6(fil1)
								lin = VBLibrary.VB6FileMethods.FileLineInput6(fil1)
								lin = VB.Replace(lin, """", "")
								VBLibrary.VB6FileMethods.FilePrintLine6(fil2, lin)
							Loop
							VBLibrary.VB6FileMethods.FileClose6(fil2)
							VBLibrary.VB6FileMethods.FileClose6(fil1)
							Kill(CR77LibLogin.HSIS.DiretorioTemp & "Tmp_rrrgrb_o.ttx")
						End If
					End If
				End With
			End If
		Else
			' Action(1) runs the report itself. A failure shows the report's own code and message.
			If Not Report1.Action(1) Then
				iRetorno = CR77Lib.oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
			End If
		End If
		
' Common exit for the normal path and Resume Sair: closes any file handles that were opened and
' restores the pointer.
Sair:
		If fil1 <> 0 Then VBLibrary.VB6FileMethods.FileClose6(fil1)
		If fil2 <> 0 Then VBLibrary.VB6FileMethods.FileClose6(fil2)
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
		Exit Sub
		
ErrorHandler:
		' 32755 is the common dialog's cancel error. The handler only restores the pointer and
		' leaves, with no message.
		If Err.Number = 32755 Then
			Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
		Else
			iRetorno = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Impressão", 0)
			Resume Sair
		End If
	End Sub
End Class
