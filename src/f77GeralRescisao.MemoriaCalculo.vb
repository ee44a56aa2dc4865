' Prints a calculation-memory report and loads the lookup arrays and parameters that the rest of
' this form reads. The print routine checks the form's date, scope and report-type inputs. It then
' builds one selection formula from form state and CR77Lib globals, and gives it to Report1 with
' two formulas and, when needed, a subreport before running it. The two loaders read the
' GRUPAMENTO tables into form-level arrays, using subgroup and rubric codes directly as array
' indexes. The remaining helpers fill inscr_empr and cod_ativ from branch parameters, trim a
' numeric text and return fixed labels for rubric codes.
Imports ADODB
Partial Friend Class f77GeralRescisao
	Inherits VBLibrary.VB6Form
	'------------------------------------------------------------------------

	'------------------------------------------------------------------------
	Private Sub sImprime3()
		'------------------------------------------------------------------------
		On Error GoTo Trata_Erro
		' Collects the selection formula piece by piece; most fragments end in " and " so the next
		' one can be appended directly.
		Dim pSF1 As String
		Dim regCount As Short
		Dim fHeader As String
        ' Set only when PC_iTipoFlCalc is 2 or 3, and read only under those same conditions
        ' further down.
        Dim dDtIni, dDtFim As Object

		' Only calculation types 2 and 3 filter by the typed date range, so only they validate it;
		' a bad date shows a message, returns focus to the field and prints nothing.
		If (CR77Lib.PC_iTipoFlCalc = 2) Or (CR77Lib.PC_iTipoFlCalc = 3) Then
			If Not VBLibrary.VB6Methods.IsDate6(txeDataInicio.FormattedText) Then
				Call CR77Lib.oErr.CR_Msg(22, vbInformation + vbOKOnly, "Crítica")
				txeDataInicio.SetFocus()
				Exit Sub
			End If
			If Not VBLibrary.VB6Methods.IsDate6(txeDataFinal.FormattedText) Then
				Call CR77Lib.oErr.CR_Msg(22, vbInformation + vbOKOnly, "Crítica")
				txeDataFinal.SetFocus()
				Exit Sub
			End If
			dDtIni = txeDataInicio.FormattedText
			dDtFim = txeDataFinal.FormattedText
		End If

		'---
		If optOpc(1).Value Then
			' Scope option 1 filters by lotação code, so a blank code stops here, before the
			' hourglass cursor is set.
			If Trim(txLotac.Text) = "" Then
				Call CR77Lib.oErr.CR_Msg(698, vbInformation + vbOKOnly, "Crítica")
				cmdPLst(0).SetFocus()
				Exit Sub
			End If
		End If
		If optOpc(2).Value Then
			' Scope option 2 needs a chosen person, and -1 means no person has been chosen.
			If lCodPessoa = -1 Then
				Call CR77Lib.oErr.CR_Msg(289, vbInformation + vbOKOnly, "Crítica")
				Exit Sub
			End If
		End If

		If opTpRel(1).Value Then
			If Trim(txDenomGrupo2.Text) = "" Then
				' When report type 1 has no group denomination, group code 15 is used for both the
				' main filter and the subreport filter.
				wgCodGrupo = 15
			End If
		End If
		'-
		MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
		'----
		Report1.SubreportToChange = "" 'CR_ZeraVar (se "" zera, ao chamar);
		' Cleared before any subreport is added below, so printing again does not add a second
		' subreport.
		Report1.ClearSubRelatorios() 'CR_AdicionaDef (se true adiciona, ao chamar);

		Call CR77LibRelats.CR_s77SetRPreviewDim(Report1, Caption)

		Report1.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)
		' The company filter always comes first; text values are written inside single quotes in
		' the formula.
		pSF1 = "{MATRICULA_EXTERNA.mteCodEmpresa} = '" & CR77LibLogin.HSIS.CodEmpresa & "' and "
		If optOpc(0).Value Then
			pSF1 = pSF1 & " {FICHAFINANC_HEADER.fihNroFilial} = " & iNroFilial & " and "
		ElseIf optOpc(1).Value Then
			' Quotes in the lotação code are doubled so that the code cannot end the formula's
			' string literal early.
			pSF1 = pSF1 & " {FICHAFINANC_HEADER.fihNroFilial} = " & iNroFilial & _
							" and {FICHAFINANC_HEADER.fihCodLotacao} = '" & Replace(txLotac.Text, "'", "''") & "' and "
		ElseIf optOpc(2).Value Then
			If lCodPessoa = -1 Then
				pSF1 = pSF1 & "{MATRICULA_EXTERNA.mteCandidato} = 0 and "
			Else
				pSF1 = pSF1 & "{MATRICULA_EXTERNA.mteCodPessoa} = " & lCodPessoa & "  and "
			End If
		End If
		' These lookup tables accept rows for the configured company or rows with an empty company
		' code.
		pSF1 = pSF1 & "{TIPOFOLHA.tflCodEmpresa} in ['" & CR77Lib.P_EmpTpFolha & "', ''] and "
		pSF1 = pSF1 & "{RUBRICA.rubCodEmpresa} in ['" & CR77Lib.P_EmpRubrica & "', ''] and "

		pSF1 = pSF1 & "{LOTACAO.lotCodEmpresa} in ['" & CR77Lib.P_EmpLotac & "', ''] and "

		pSF1 = pSF1 & "{MEMORIA_CALCULO.memDataCompet} =" & CR77Lib.PC_lCompetencia & " and"
		pSF1 = pSF1 & "{MEMORIA_CALCULO.memTipoFolhaSecund} = '" & CR77Lib.PC_sTpFolha & "' and  "
		' Each date is split with Year, Month and Day and written as Date(y,m,d), so the formula
		' does not depend on how dates are shown as text; day 5 of month 3 of year Y becomes
		' Date(Y,3,5).
		pSF1 = pSF1 & "{MEMORIA_CALCULO.memDtInicVigencia} >= Date(" & Year(CDate(CR77Lib.PC_dDtIniVig)) & "," & Month(CDate(CR77Lib.PC_dDtIniVig)) & "," & DateAndTime.Day(CDate(CR77Lib.PC_dDtIniVig)) & ") and "
		pSF1 = pSF1 & "{MEMORIA_CALCULO.memCaracFolha} = " & CR77Lib.PC_iFolhaComplem

		' Type 2 limits the memory's start of vigência to the typed range, and type 3 limits the
		' rescission date to it instead.
		If CR77Lib.PC_iTipoFlCalc = 2 Then
			pSF1 = pSF1 & " AND {MEMORIA_CALCULO.memDtInicVigencia} in Date(" & Year(CDate(dDtIni)) & "," & Month(CDate(dDtIni)) & "," & DateAndTime.Day(CDate(dDtIni)) & ") to " & " Date(" & Year(CDate(dDtFim)) & "," & Month(CDate(dDtFim)) & "," & DateAndTime.Day(CDate(dDtFim)) & ")"
		ElseIf CR77Lib.PC_iTipoFlCalc = 3 Then
			pSF1 = pSF1 & " AND {SELECAO_RESCISAO.rscDataRescisao} in Date(" & Year(CDate(dDtIni)) & "," & Month(CDate(dDtIni)) & "," & DateAndTime.Day(CDate(dDtIni)) & ") to " & " Date(" & Year(CDate(dDtFim)) & "," & Month(CDate(dDtFim)) & "," & DateAndTime.Day(CDate(dDtFim)) & ")"
		End If

		' The end-of-vigência bound applies to every calculation type except 2.
		If CR77Lib.PC_iTipoFlCalc <> 2 Then
			pSF1 = pSF1 & " and " & " {MEMORIA_CALCULO.memDtFimVigencia} <= Date(" & Year(CDate(CR77Lib.PC_dDtFimVig)) & "," & Month(CDate(CR77Lib.PC_dDtFimVig)) & "," & DateAndTime.Day(CDate(CR77Lib.PC_dDtFimVig)) & ")"
		End If

		' Gets the user's restriction clause, built against the branch and lotação fields, and
		' appends it unchanged.
		fHeader = CR77Lib.CR_GetSqlRelRestricao(CR77LibLogin.HSIS.CodEmpresa, "{MATRICULA_EXTERNA.mteNroFilial}", "{PESSOA_FUNC.pfuCodLotacao}", CR77Lib.oModObj.CR_TipoRestricao)

		pSF1 = pSF1 & fHeader

		' The selection-process filter is added only for type 3 and only when an id was typed.
		If CR77Lib.PC_iTipoFlCalc = 3 And Trim(txIdProc.Text) <> "" Then
            pSF1 = pSF1 & " AND {SELECAO_RESCISAO.rscIdSelecao} = '" & Replace(txIdProc.Text, "'", "''") & "'"
        End If
        ' Keeps rows of the chosen group that are in subgroup 100, and rows in a subgroup above
        ' 100 only when its code equals the principal rubric; so subgroup 250 passes only where
        ' MEMRUBRICAPRINCIPAL is 250.
        If opTpRel(1).Value = True Then
            pSF1 = pSF1 & " AND {GRUPAMENTO_RUBRICA.GRRCODGRUPO}  = " & wgCodGrupo
            pSF1 = pSF1 & " AND ({GRUPAMENTO_RUBRICA.GRRCODSUBGRUPO} = 100"
            pSF1 = pSF1 & " OR ({GRUPAMENTO_RUBRICA.GRRCODSUBGRUPO} > 100"
            pSF1 = pSF1 & " AND {GRUPAMENTO_RUBRICA.GRRCODSUBGRUPO} = {MEMORIA_CALCULO.MEMRUBRICAPRINCIPAL}))"
        End If

		Report1.SelectionFormula = pSF1

		' Formula slots 0 and 1 receive the company name, with its quotes doubled, and the
		' competência.
		Report1.SetFormula("NomEmpr= '" & Replace(CR77LibLogin.HSIS.NomeEmpresa, "'", "''") & "'", 0)
		Report1.SetFormula("DtCompetAux= '" & CR77Lib.PC_lCompetencia & "'", 1)
		' Type 0 uses layout rrmemc with no subreport; any other type uses rrmemn plus the
		' InfCompl subreport, filtered by the same group code.
		If opTpRel(0).Value Then
            Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrmemc", False, 0)
        Else

            Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrmemn", False, 0)
            Dim oSubR As New CRRelMgr80.CRSubRelatorio
            ' pSF1 is reused here only after the main formula has been given to Report1, so
            ' overwriting it leaves the main filter as it was.
            pSF1 = "{GRUPAMENTO_RUBRICA.GRRCODGRUPO} = " & wgCodGrupo
            oSubR.SeletionFormula = pSF1
            oSubR.Nome = "InfCompl"
            Report1.AddSubRelatorio(oSubR)
        End If
		' On failure the report's own error code and message are shown.
		If Not Report1.Action(4) Then
			regCount = CR77Lib.oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Impressão", False)
		End If
Erro_Impressao: 
		MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
Trata_Erro: 
		' Any runtime error is shown, then Resume goes to the label that restores the cursor.
		regCount = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Impressão", False)
		Resume Erro_Impressao
	End Sub
	'-----------------------------------------------------------------------
	Private Function fCarregaSubGrupo(ByVal pCodGrupo As Short) As Boolean
		'-----------------------------------------------------------------------
        'Funcao de carrega os subgrupos existentes no
		'Argumento:
		' Entrada=> pCodGrupo
		'   Saida=> True=OK, False=Erro ou não existe

		On Error GoTo Trata_Erro
		Dim SelSubGrupo As String
		Dim rGrupamento As Recordset
		' Holds the largest normalized grouping code found, which becomes the upper bound of
		' vtRubGrv.
		Dim wgQtd As Integer
		Dim wgCod As Integer

		'Carrega subgrupos existentes em vtSubGrupo
		wgQtd = 0
		' Shrinking to index 0 drops the entries loaded for a previous group.
		ReDim Preserve vtSubGrupo(0)
		SelSubGrupo = "SELECT * FROM GRUPAMENTO WHERE gsgCodGrupo = " & pCodGrupo
		SelSubGrupo = SelSubGrupo & " ORDER BY gsgCodSubGrupo"
		' Ascending subgroup order means each ReDim Preserve only grows the array, so earlier
		' entries are never cut off; codes 100 and 250 give bounds 0..250 with only those two
		' slots filled.
		rGrupamento = CR77LibLogin.HSIS.BDConexao.Execute(SelSubGrupo, , 0)
		If Not rGrupamento.EOF Then
			Do While Not rGrupamento.EOF
				ReDim Preserve vtSubGrupo(rGrupamento.Fields("gsgCodSubGrupo").Value)
				With vtSubGrupo(rGrupamento.Fields("gsgCodSubGrupo").Value)
					.Denom = rGrupamento.Fields("gsgDenomGrupamento").Value
					.CodSubGrupo = rGrupamento.Fields("gsgCodSubGrupo").Value
					' Concatenating with "" turns a database null into an empty string.
					.CodGrupamento = "" & rGrupamento.Fields("gsgCodGrupamento").Value
					' Reset for each row, so a null, blank or non-numeric grouping code counts as
					' 0.
					wgCod = 0
					If Not IsDBNull(rGrupamento.Fields("gsgCodGrupamento").Value) Then
						If Trim(CStr(rGrupamento.Fields("gsgCodGrupamento").Value)) <> "" Then
							If VBLibrary.VB6Methods.IsNumeric6(rGrupamento.Fields("gsgCodGrupamento").Value) Then
								wgCod = Val(VBLibrary.VB6Methods.Abs6(rGrupamento.Fields("gsgCodGrupamento").Value))
								' A numeric code whose absolute value is 0 or above 12000 shows a
								' message and returns False; the jump skips resizing vtRubGrv.
								If wgCod = 0 Or wgCod > 12000 Then
									VBLibrary.VB6Methods.MsgBox6("O código de agrupamento do subgrupo " & rGrupamento.Fields("gsgCodSubGrupo").Value & " é inválido(" & wgCod & ")", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Crítica")
									fCarregaSubGrupo = False
									GoTo Trata_Erro_Fim
								End If
							End If
						End If
					End If
					' Brings codes to a four-digit scale: 12 becomes 1200, 125 becomes 1250 and
					' 3400 stays the same; 0 stays 0.
					If wgCod < 100 Then
						wgCod = wgCod * 100
					ElseIf wgCod < 1000 Then
						wgCod = wgCod * 10
					End If
					If wgCod > wgQtd Then wgQtd = wgCod
				End With
				rGrupamento.MoveNext()
			Loop
		End If
		' With no rows, or only zero codes, the bounds are 0..0.
		ReDim vtRubGrv(wgQtd)
		fCarregaSubGrupo = True
Trata_Erro_Fim: 
		' Runs on the success path, the validation exit and the error path alike.
		CR77Lib.CR_ReleaseObject(rGrupamento)
		rGrupamento = Nothing
		Exit Function
Trata_Erro: 
		Call CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Carga Subgrupos")
		fCarregaSubGrupo = False
		Resume Trata_Erro_Fim
	End Function
	'------------------------------------------------------------------------
    Private Sub sCarregaSubGrupoRubricas(ByVal pCodGrupo As Short)
		'------------------------------------------------------------------------
		' Funcao de carrega os subgrupos/rubricas
		'
		' Entrada=> pCodGrupo

		On Error GoTo Trata_Erro
		Dim SelSubGrupo As String
		Dim rGrupamento As Recordset
		Dim wgMaxRub As Short
		Dim wgMaxSubGrp As Short

		'Carrega subgrupos com a ultima rubrica
		SelSubGrupo = "SELECT MAX(rubCodigoRubrica) AS Rub"
		SelSubGrupo = SelSubGrupo & " FROM RUBRICA"
		rGrupamento = CR77LibLogin.HSIS.BDConexao.Execute(SelSubGrupo, , 0)
		If Not rGrupamento.EOF Then
			If Not IsDBNull(rGrupamento.Fields("Rub").Value) Then
				wgMaxRub = rGrupamento.Fields("Rub").Value
			Else
				wgMaxRub = 0
			End If
		Else
			wgMaxRub = 0
		End If
		ReDim vtRubricaSubGrupo(wgMaxRub)

		'Carrega subgrupos com a ultima rubrica
		SelSubGrupo = "SELECT MAX(gsgCodSubGrupo) AS SbGrp"
		SelSubGrupo = SelSubGrupo & " FROM GRUPAMENTO"
		SelSubGrupo = SelSubGrupo & " WHERE gsgCodGrupo = " & pCodGrupo
		rGrupamento.Close()
		rGrupamento = CR77LibLogin.HSIS.BDConexao.Execute(SelSubGrupo, , 0)
		If Not rGrupamento.EOF Then
			If Not IsDBNull(rGrupamento.Fields("SbGrp").Value) Then
				wgMaxSubGrp = rGrupamento.Fields("SbGrp").Value
			Else
				wgMaxSubGrp = 0
			End If
		Else
			wgMaxSubGrp = 0
		End If
		ReDim vtSubGrupoRubr(wgMaxSubGrp, wgMaxRub)

		'Carrega subgrupos com as rubricas de cada subgrupo
		SelSubGrupo = "SELECT * FROM GRUPAMENTO, GRUPAMENTO_RUBRICA"
		SelSubGrupo = SelSubGrupo & " WHERE  gsgCodGrupo = " & pCodGrupo
		SelSubGrupo = SelSubGrupo & " AND gsgCodEmpresa=grrCodEmpresa"
		SelSubGrupo = SelSubGrupo & " AND gsgCodGrupo=grrCodGrupo"
		SelSubGrupo = SelSubGrupo & " AND gsgCodSubGrupo = grrCodSubGrupo"
		SelSubGrupo = SelSubGrupo & " ORDER BY gsgCodSubGrupo, grrCodigoRubrica ASC"
		rGrupamento.Close()
		rGrupamento = CR77LibLogin.HSIS.BDConexao.Execute(SelSubGrupo, , 0)
		Do While Not rGrupamento.EOF
			With vtSubGrupoRubr(rGrupamento.Fields("gsgCodSubGrupo").Value, rGrupamento.Fields("grrCodigoRubrica").Value)
				.CodSubGrupo = rGrupamento.Fields("gsgCodSubGrupo").Value
				.CodRubrica = rGrupamento.Fields("grrCodigoRubrica").Value
				.CodGrupamento = "" & rGrupamento.Fields("gsgCodGrupamento").Value
				' Both factors go through CR_fFormataValor before they are stored.
				.FtMult = CR77Lib.oLib.CR_fFormataValor(rGrupamento.Fields("grrFatorMultipl").Value)
				.FtDivisao = CR77Lib.oLib.CR_fFormataValor(rGrupamento.Fields("grrFatorDivisao").Value)
			End With
			vtRubricaSubGrupo(rGrupamento.Fields("grrCodigoRubrica").Value) = rGrupamento.Fields("gsgCodSubGrupo").Value
			rGrupamento.MoveNext()
		Loop
Trata_Erro_Fim: 
		CR77Lib.CR_ReleaseObject(rGrupamento)
		rGrupamento = Nothing
		Exit Sub
Trata_Erro: 
		' No value is returned, so the caller is not told that the arrays may be only partly
		' filled.
		Call CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Carga SubgruposRubricas")
		Resume Trata_Erro_Fim
	End Sub
	'------------------------------------------------------------------------
	Private Function fPesqPrRmgFil(ByRef PNroFilial As Object) As Short
		'------------------------------------------------------------------------

		Dim wgSQL As String
        Dim wgResp As Short

		On Error GoTo Trata_Erro

		Dim wgRParFil As Recordset

		' Cleared first so a branch without parameters cannot keep the values from an earlier
		' call.
		inscr_empr = ""
		cod_ativ = ""

		wgSQL = "SELECT * FROM PARAMETRO_FILIAL" & " WHERE parFilCodEmpresa = '" & CR77LibLogin.HSIS.CodEmpresa & "'"
		wgSQL = wgSQL & " AND parFilNroFilial = " & PNroFilial
		' Sequences 1 to 5 are read, but only 1 and 3 are kept.
		wgSQL = wgSQL & " AND parFilNroSequencial > 0 AND parFilNroSequencial < 6"
		wgRParFil = CR77LibLogin.HSIS.BDConexao.Execute(wgSQL, , 0)
		Do While Not wgRParFil.EOF
			Select Case wgRParFil.Fields("parFilNroSequencial").Value
				Case 1
					inscr_empr = Trim(wgRParFil.Fields("parFilConteudoParam").Value)
				Case 3
					cod_ativ = Trim(wgRParFil.Fields("parFilConteudoParam").Value)
			End Select
			wgRParFil.MoveNext()
		Loop
		' Both values are required; if either one is missing, a message is shown and -1 is
		' returned.
		If (inscr_empr = "") Or (cod_ativ = "") Then
            wgResp = CR77Lib.oErr.CR_Msg(261, vbCritical + vbOKOnly, "Termo de Rescisão")
			fPesqPrRmgFil = -1
			' This early exit skips Trata_Erro_Fim, so it closes the recordset itself.
			If Not wgRParFil Is Nothing Then wgRParFil.Close()
			wgRParFil = Nothing
			wgSQL = ""
			Exit Function
		End If
		fPesqPrRmgFil = 0
Trata_Erro_Fim: 
		If Not wgRParFil Is Nothing Then wgRParFil.Close()
		wgRParFil = Nothing
		wgSQL = ""
		Exit Function
Trata_Erro: 
		wgResp = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Termo de Rescisão")
		' Response 4 runs the failing statement again, response 5 continues after it, and any
		' other response returns -1.
		Select Case wgResp
			Case 4
				Resume
			Case 5
				Resume Next
			Case Else
		End Select
		fPesqPrRmgFil = -1
		Resume Trata_Erro_Fim
	End Function
	'------------------------------------------------------------------------
	Private Function fExtraiValor(ByVal pValTexto As Object) As String
		'------------------------------------------------------------------------
		fExtraiValor = pValTexto
		' The last character must convert with CDbl. A trailing 0 is dropped, and if the new last
		' character is also 0, two more characters go: "12,50" becomes "12,5", and "12,00" becomes
		' "12".
		If CDbl(Strings.Right(fExtraiValor, 1)) = 0 Then
			fExtraiValor = Mid(fExtraiValor, 1, VBLibrary.VB6Methods.Len6(fExtraiValor) - 1)
		End If
		If CDbl(Strings.Right(fExtraiValor, 1)) = 0 Then
			fExtraiValor = Mid(fExtraiValor, 1, VBLibrary.VB6Methods.Len6(fExtraiValor) - 2)
		End If
	End Function
	'------------------------------------------------------------------------
	Private Function fGeraNomeProv(ByVal pCodRubrica As Object) As String
		'------------------------------------------------------------------------
		Dim vtNomeProv As String

		' Codes not listed below give an empty string.
		vtNomeProv = ""

		' Each listed code gets a fixed label, with "___" blanks left to be filled in on the
		' printed form.
		Select Case pCodRubrica
			Case 5000
				vtNomeProv = "Saldo de Salário ___/dias      (líquido de ___/faltas e DSR)"
			Case 5100
				vtNomeProv = "Comissões"
			Case 5200
				vtNomeProv = "Gratificações"
			Case 5300
				vtNomeProv = "Adicional de Insalubridade ___%"
			Case 5400
				vtNomeProv = "Adicional de Periculosidade ___%"
			Case 5500
				vtNomeProv = "Adicional Noturno ___ horas a ___%"
			Case 5610
				vtNomeProv = "Horas Extras ___ horas a ___%"
			Case 5700
				vtNomeProv = "Gorjetas"
			Case 5800
				vtNomeProv = "Descanso Semanal Remunerado (DSR)"
			Case 5900
				vtNomeProv = "Reflexo do DSR sobre Salário Variável"
			Case 6000
				vtNomeProv = "Multa Art. 477, Par. 8º/CLT"
			Case 6200
				vtNomeProv = "Salário-Família"
			Case 6300
				vtNomeProv = "13º Salário Proporcional ___/12 avos"
			Case 6410
				vtNomeProv = "13º Salário Exercício _____ - __/12 avos"
			Case 6500
				vtNomeProv = "Férias Proporcionais ___/12 avos"
			Case 6610
				vtNomeProv = "Férias Venc.Per.Aquis. ___/___/____ a ___/___/____"
			Case 6800
				vtNomeProv = "Terço Constitucional de Férias"
			Case 6900
				vtNomeProv = "Aviso-Prévio Indenizado ___/dias"
			Case 7000
				vtNomeProv = "13º Salário (Aviso-Prévio Indenizado)"
			Case 7100
				vtNomeProv = "Férias (Aviso-Prévio Indenizado)"
		End Select
		fGeraNomeProv = vtNomeProv
	End Function
End Class
