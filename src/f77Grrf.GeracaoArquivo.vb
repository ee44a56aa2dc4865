Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VBLibrary

Partial Friend Class f77Grrf
	Inherits VBLibrary.VB6Form

	''' <summary>
	''' Geração GRRF. Checks the screen, picks the terminated workers of the competência (the
	''' payrolls ticked in grCot, the areas, the lote and the termination dates; only the ticked
	''' collaborators when some are ticked), writes them to GRRF_TRAB and rebuilds the GRRF rows:
	''' header 00, then per company (or per branch of the chosen branch group) record 10 and the
	''' records 40 (41 and 42 with chkGeraGer41) of each worker, and the trailer 90. The rows are
	''' then written, in their sort order, to the file chosen by the user.
	''' </summary>
	Private Sub cmdGeraGrrf_Click() Handles cmdGeraGrrf.Click
		' iResp holds the answer of the message and error routines. Its values 4 and 5 drive the
		' Resume choices in TrataErro.
		Dim iResp As Short
		Dim lsMsg As String = ""
		Dim loEmpresas As New System.Collections.Generic.List(Of String)
		Dim liTrab As Integer
		Dim liErros As Integer
		Dim i As Integer
		Dim liFil As Short
		Dim lsArquivo As String

		On Error GoTo TrataErro

		'---------------------------------------------------------------- críticas
		If CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet) <> "" Then
			llCompetencia = CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet)
			lsDtCompet = CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet)
		End If
		' Val of the first four characters rejects an empty or partial year. For example,
		' "0024/05" gives 24, which is below 1900.
		If Trim(lsDtCompet) = "" OrElse Val(VB.Left(lsDtCompet, 4)) < 1900 Then
			iResp = CR77Lib.oErr.CR_Msg(130, vbCritical, "Crítica")
			SSTab1.Tab = 0
			txeCompet.SetFocus()
			Exit Sub
		ElseIf VB.Right(lsDtCompet, 2) < "01" Or VB.Right(lsDtCompet, 2) > "12" Then
			iResp = CR77Lib.oErr.CR_Msg(21, vbCritical, "Crítica")
			SSTab1.Tab = 0
			txeCompet.SetFocus()
			Exit Sub
		End If

		' Only the collection date is required. The other three dates are checked only when
		' fGrrfTemData finds a digit in them, so a blank box passes.
		If Not VB6Methods.IsDate6(txeDtRec.FormattedText) Then
			lsMsg = "Informe a data do recolhimento da GRRF!"
		ElseIf fGrrfTemData(txeDataDissidio) And Not VB6Methods.IsDate6(txeDataDissidio.FormattedText) Then
			lsMsg = "Data da homologação do dissídio inválida!"
		ElseIf fGrrfTemData(txeDataInicio) And Not VB6Methods.IsDate6(txeDataInicio.FormattedText) Then
			lsMsg = "Data inicial do intervalo de rescisões inválida!"
		ElseIf fGrrfTemData(txeDataFinal) And Not VB6Methods.IsDate6(txeDataFinal.FormattedText) Then
			lsMsg = "Data final do intervalo de rescisões inválida!"
		ElseIf opGrupo_001.Value And wgCodGrupo <= 0 Then
			lsMsg = "Selecione o grupo de rubricas!"
		ElseIf opTpProc(1).Value And cbGrpFil.ListIndex < 0 Then
			lsMsg = "Selecione o grupo de filiais a processar!"
		End If
		If lsMsg <> "" Then
			VB6Methods.MsgBox6(lsMsg, MsgBoxStyle.Critical, "Crítica")
			Exit Sub
		End If
		' The standard SEFIP group unless a group was picked.
		If Not opGrupo_001.Value Then wgCodGrupo = 12

		' The payroll arrays (vtCodFolha…) come from sCarregaColab, which also lists the workers.
		If IdInicio = 0 Then Call sCarregaColab(lstColab)
		' sCarregaColab fills the payroll arrays. If IdInicio is still 0 afterwards, or no payroll
		' is ticked, nothing further happens. fGrrfCarregaTrab relies on this guard to have at
		' least one payroll condition.
		If IdInicio = 0 OrElse VB6ArrayMethods.UBound6(vtCodFolha, 1) < 1 Then Exit Sub

		If VB6Methods.MsgBox6("Confirma a geração da GRRF da competência " & txeCompet.FormattedText & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Geração GRRF") <> MsgBoxResult.Yes Then Exit Sub

		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
		lgOcorr = 0
		' With a yyyymm value, month 01 steps back to December of the prior year, so 202401 - 89
		' gives 202312. Any other month subtracts one, so 202405 gives 202404. compet_ant is later
		' passed to fGetVlrGfipFichaMesAnt.
		compet_ant = If(VB.Right(CStr(llCompetencia), 2) = "01", llCompetencia - 89, llCompetencia - 1)

		'---------------------------------------------------------------- limpa a geração anterior
		sCodEmp = HSIS.CodEmpresa
		oGrrf.CodEmpresa = sCodEmp
		' Each clean-up uses the scope set by chkGlobal, with the flag passed as 1 or 0. This
		' matches the GRRF_TRAB delete below, so the rows of a global run and of a single company
		' are replaced together.
		oGrrf.Exclui(If(chkGlobal.Value = 1, 1S, 0S))
		oGrrOcor.CodEmpresa = sCodEmp
		oGrrOcor.Exclui(If(chkGlobal.Value = 1, 1S, 0S))
		If chkGlobal.Value = 1 Then
			fGrrfComando("DELETE FROM GRRF_TRAB").Execute()
		Else
			fGrrfComando("DELETE FROM GRRF_TRAB WHERE grtCodEmpresa = ?", sCodEmp).Execute()
		End If

		'---------------------------------------------------------------- trabalhadores
		liTrab = fGrrfCarregaTrab(loEmpresas)
		' A count of zero shows a message and ends the run. By then the earlier GRRF rows and
		' GRRF_TRAB have already been cleared.
		If liTrab <= 0 Then
			Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
			If liTrab = 0 Then VB6Methods.MsgBox6("Nenhum colaborador com rescisão para a GRRF nesta seleção!", MsgBoxStyle.Exclamation, "Geração GRRF")
			Exit Sub
		End If

		' The previous-generation check runs only when both bVerificaCol and ChkReprocessado are
		' set. It counts the people flagged by the UPDATE further below in an earlier run.
		If bVerificaCol And ChkReprocessado.Value = 1 Then
			i = fGrrfJaGerados()
			If i > 0 Then
				Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
				If VB6Methods.MsgBox6(CStr(i) & " colaborador(es) desta seleção já tiveram GRRF gerada anteriormente. Continua?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Geração GRRF") <> MsgBoxResult.Yes Then Exit Sub
				Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
			End If
		End If

		'---------------------------------------------------------------- registro 00 (responsável)
		sCodEmp = HSIS.CodEmpresa
		' Each lookup returns nonzero on failure and jumps to Sair. Rows already written for this
		' run stay in the tables. The responsible branch in filial_resp is read only after the
		' company parameters are loaded.
		If fPesqPrRmgEmp() <> 0 Then GoTo Sair
		If fPesqFil(1, CShort(Val(filial_resp))) <> 0 Then GoTo Sair
		If fGeraReg00() <> 0 Then GoTo Sair

		'---------------------------------------------------------------- registros 10/40/41/42
		For Each lsEmpresa As String In loEmpresas
			' sCodEmp is the shared state that fPesqPrRmgFil and fGrrfProcessaTrab read. Setting
			' it here switches both to the company of this pass.
			sCodEmp = lsEmpresa
			' The login company's parameters were already loaded for record 00, so they are read
			' again only for other companies.
			If lsEmpresa <> HSIS.CodEmpresa Then
				If fPesqPrRmgEmp() <> 0 Then GoTo Sair
			End If

			' opTpProc(0) is opTpProc_000, by the array order set in InitializeComponents.
			If opTpProc(0).Value Then
				' The company as a whole, under the responsible branch's registration.
				liFil = CShort(Val(filial_resp))
				If fPesqFil(2, liFil) <> 0 Then GoTo Sair
				If fPesqPrRmgFil(liFil) <> 0 Then GoTo Sair
				' -1 tells fGrrfProcessaTrab to take every branch of the company in one record 10.
				' Worker failures are summed rather than stopping the run.
				liErros = liErros + fGrrfProcessaTrab(-1)
			Else
				' Each branch of the group as a company of its own.
				If fPesqFilGrp(Trim(cbGrpFil.Text)) <> 0 Then GoTo Sair
				' vtFilial is read from index 1 up to its upper bound. When fPesqFilGrp leaves no
				' branch, the inner loop writes nothing for this company.
				For i = 1 To VB6ArrayMethods.UBound6(vtFilial, 1)
					If fPesqFil(2, vtFilial(i)) <> 0 Then GoTo Sair
					If fPesqPrRmgFil(vtFilial(i)) <> 0 Then GoTo Sair
					liErros = liErros + fGrrfProcessaTrab(vtFilial(i))
				Next
			End If
		Next

		'---------------------------------------------------------------- registro 90
		sCodEmp = HSIS.CodEmpresa
		' sCodEmp is set back to the login company before the trailer, because the loop above left
		' it on the last company processed.
		If fGeraReg90() <> 0 Then GoTo Sair

		If bVerificaCol Then
			If chkGlobal.Value = 1 Then
				' Every person in GRRF_TRAB is flagged, including any whose records failed. In the
				' single-company case, only that company's rows are flagged.
				fGrrfComando("UPDATE SELECAO_RESCISAO SET rscGeracaoGRRF = 1 WHERE rscCompetRescisao = ?" & _
				             " AND rscCodPessoa IN (SELECT grtCodPessoa FROM GRRF_TRAB)", llCompetencia).Execute()
			Else
				fGrrfComando("UPDATE SELECAO_RESCISAO SET rscGeracaoGRRF = 1 WHERE rscCompetRescisao = ?" & _
				             " AND rscCodPessoa IN (SELECT grtCodPessoa FROM GRRF_TRAB WHERE grtCodEmpresa = ?)", llCompetencia, HSIS.CodEmpresa).Execute()
			End If
		End If

		CR77Lib.oAudit.CR_Registra("Geração GRRF Compet.: " & txeCompet.FormattedText & " Colaboradores: " & liTrab)

		'---------------------------------------------------------------- arquivo
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
		' A cancelled dialog returns "". The summary then omits the file line, but the generated
		' rows remain stored and the audit entry is already written.
		lsArquivo = fGrrfExporta()

		lsMsg = "GRRF gerada para " & liTrab & " colaborador(es)."
		If liErros > 0 Then lsMsg = lsMsg & vbCrLf & liErros & " colaborador(es) não gerado(s) por erro."
		If lgOcorr = 1 Then lsMsg = lsMsg & vbCrLf & "Há ocorrências registradas na geração (GRRF_OCORR)."
		If lsArquivo <> "" Then lsMsg = lsMsg & vbCrLf & "Arquivo: " & lsArquivo
		VB6Methods.MsgBox6(lsMsg, MsgBoxStyle.Information, "Geração GRRF")

Sair:
		' Sair is reached both at the end and from every GoTo Sair. It restores sCodEmp and the
		' pointer and closes dsetgro, the recordset fGrrfProcessaTrab left open.
		sCodEmp = HSIS.CodEmpresa
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
		If Not dsetgro Is Nothing Then
			If dsetgro.State <> ADODB.ObjectStateEnum.adStateClosed Then dsetgro.Close()
		End If
		dsetgro = Nothing
		Exit Sub

TrataErro:
		iResp = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Geração GRRF")
		Select Case iResp
			Case 4
				Resume
			Case 5
				Resume Next
		End Select
		' Any other answer from the error routine ends the run through Sair, so the clean-up still
		' happens.
		Resume Sair
	End Sub

	''' <summary>
	''' Opens dsetgro on the workers of sCodEmp in GRRF_TRAB (of branch pNroFilial, or all when
	''' -1) and writes record 10 and each worker's records. Returns how many workers failed.
	''' </summary>
	Private Function fGrrfProcessaTrab(ByVal pNroFilial As Short) As Integer
		Dim lsSql As String
		Dim liErros As Integer

		lsSql = "SELECT grtCodEmpresa, grtNroFilial, grtCodPessoa, COALESCE(grtTpInscrTom, 0) AS grtTpInscrTom, COALESCE(grtInscrTom, '') AS grtInscrTom,"
		lsSql = lsSql & " pesMatrExterna, pesNomeExtenso, pesNroFilial, pesTipoPessoa,"
		lsSql = lsSql & " COALESCE(pffAvisoIndenizado, 0) AS pffAvisoIndenizado, pffCausaResc, pffCodCargo, pffDtAvisoPrevio, pffDtRescisao,"
		lsSql = lsSql & " pffFGTSCausaResc, pffFGTSDtOpcao,"
		lsSql = lsSql & " pfiCPFNumeroDigito, pfiCTPSNumero, pfiCTPSSerie, pfiDataNascim, pfiGrauInstrucao, pfiPISNumeroDigito, pfiSexo,"
		lsSql = lsSql & " pfuCodBancoPgto, pfuDtInicioContrato, pfuNroDigCCorrente,"
		lsSql = lsSql & " COALESCE(grpCodFPAS, '') AS grpCodFPAS, COALESCE(grpTipoRecolhimento, 0) AS grpTipoRecolhimento,"
		lsSql = lsSql & " rscCodigoSaque, rscDtHomologDissidio, COALESCE(rscNroDiasAviso, 0) AS rscNroDiasAviso, rscReposVaga,"
		' COALESCE supplies defaults when the left joins find nothing. A worker with no schedule
		' group gets 44 weekly hours, and one with no GPS gets an empty FPAS and type 0.
		lsSql = lsSql & " COALESCE(GH.CHSemanal, 44) AS CHSemanal"
		lsSql = lsSql & " FROM GRRF_TRAB"
		lsSql = lsSql & " INNER JOIN PESSOA_PESS ON pesCodPessoa = grtCodPessoa"
		lsSql = lsSql & " INNER JOIN PESSOA_FIS_FUNC ON pffCodPessoa = grtCodPessoa"
		lsSql = lsSql & " INNER JOIN PESSOA_FISICA ON pfiCodPessoa = grtCodPessoa"
		lsSql = lsSql & " INNER JOIN PESSOA_FUNC ON pfuCodPessoa = grtCodPessoa"
		lsSql = lsSql & " LEFT JOIN GPRS ON grpCodEmpresa = grtCodEmpresa AND grpCodGRPS = pfuCodGRPS"
		lsSql = lsSql & " LEFT JOIN SELECAO_RESCISAO ON rscCodPessoa = grtCodPessoa AND rscCompetRescisao = ?"
		lsSql = lsSql & " LEFT JOIN RGL_HORARIO H ON H.CodEmpresa = ? AND H.CodHorario = pffCodHorario"
		lsSql = lsSql & " LEFT JOIN RGL_GRUPO_HORARIO GH ON GH.CodEmpresa = H.CodEmpresa AND GH.CodGrupo = H.CodGrupo"
		lsSql = lsSql & " WHERE grtCodEmpresa = ?"
		If pNroFilial >= 0 Then
			lsSql = lsSql & " AND grtNroFilial = ?"
			' fGrrfComando binds values by position. The order must therefore match the "?" marks
			' in the text: competência, schedule company, company, then the branch.
			dsetgro = fGrrfComando(lsSql & " ORDER BY grtNroFilial, pesMatrExterna", llCompetencia, CR77Lib.P_EmpHorar, sCodEmp, pNroFilial).Execute()
		Else
			dsetgro = fGrrfComando(lsSql & " ORDER BY grtNroFilial, pesMatrExterna", llCompetencia, CR77Lib.P_EmpHorar, sCodEmp).Execute()
		End If
		' A company or branch with no workers returns 0 errors and writes no record 10.
		If dsetgro.EOF Then Return 0

		' Record 10 takes the FPAS of the first worker; fGeraReg40 raises GrTp1012 once a worker
		' is written, and only then fGeraReg10T saves record 10.
		GrTp1012 = False
		' If record 10 cannot be started, the whole branch counts as one error and none of its
		' workers are written.
		If fGeraReg10I() <> 0 Then Return 1

		Do While Not dsetgro.EOF
			vrFaseProc = 2
			' OrElse skips the current-month lookup when the previous month already failed. Either
			' failure counts one error and skips all the worker's records.
			If fGetVlrGfipFichaMesAnt(CLng(dsetgro.Fields("grtCodPessoa").Value), compet_ant) <> 0 OrElse fGetVlrGfipFicha() <> 0 Then
				liErros = liErros + 1
			ElseIf fGeraReg40() <> 0 Then
				liErros = liErros + 1
			ElseIf chkGeraGer41.Value = 1 Then
				' Or evaluates both calls, so record 42 is still attempted when 41 fails. The
				' worker is counted once either way.
				If fGeraReg41() <> 0 Or fGeraReg42() <> 0 Then liErros = liErros + 1
			End If
			dsetgro.MoveNext()
			' This lets the form process messages during long selections.
			VB6Methods.DoEvents6()
		Loop

		' Closing record 10 can fail on its own and adds one more error.
		If fGeraReg10T() <> 0 Then liErros = liErros + 1
		Return liErros
	End Function

	''' <summary>
	''' Writes GRRF_TRAB: the workers of the competência that sCarregaColab's criteria select (all
	''' companies with chkGlobal), narrowed to the lote, the termination dates and the ticked
	''' collaborators. The tomador of an obra/tomador GPS (types 2 and 3) is the worker's branch,
	''' by its CEI or else its CNPJ. Fills pEmpresas with the companies found; returns how many
	''' workers were written.
	''' </summary>
	Private Function fGrrfCarregaTrab(ByVal pEmpresas As System.Collections.Generic.List(Of String)) As Integer
		Dim lsSql As String
		Dim loValores As New System.Collections.Generic.List(Of Object)
		Dim loMarcados As New System.Collections.Generic.HashSet(Of Integer)
		Dim loCmd As ADODB.Command
		Dim rs As ADODB.Recordset
		Dim w As Integer
		Dim lsPartes() As String
		Dim liTotal As Integer
		Dim liTpTom As Short
		Dim lsInscrTom As String
		Dim lbArea As Boolean

		' Collaborators ticked on tab 4: the person code closes each item, right-aligned in 10.
		For w = 0 To lstColab.ListCount - 1
			' For example, an item ending in "      1234" gives person 1234. A list with no ticks
			' leaves the set empty, and then every worker passes the filter below.
			If lstColab.get_Selected(w) Then loMarcados.Add(CInt(Val(VB.Right(lstColab.get_List(w), 10))))
		Next

		' The CAD_AREA_LOTACAO join is added only when areas were ticked. With none ticked, all
		' lotations qualify.
		lbArea = VB6ArrayMethods.UBound6(vtCodArea, 1) > 0
		lsSql = "SELECT DISTINCT mteCodEmpresa, mteCodPessoa, mteNroFilial, grpTipoRecolhimento, filCEINumero, filCGCCompleto"
		lsSql = lsSql & " FROM MATRICULA_EXTERNA"
		lsSql = lsSql & " INNER JOIN PESSOA_PESS ON pesCodPessoa = mteCodPessoa"
		lsSql = lsSql & " INNER JOIN TIPO_PESSOA ON tppCodTipoPessoa = pesTipoPessoa"
		lsSql = lsSql & " INNER JOIN PESSOA_FIS_FUNC ON pffCodPessoa = mteCodPessoa"
		lsSql = lsSql & " INNER JOIN SELECAO_RESCISAO ON rscCodPessoa = mteCodPessoa"
		lsSql = lsSql & " INNER JOIN FICHAFINANC_HEADER ON fihCodPessoa = mteCodPessoa AND fihCodEmpresa = mteCodEmpresa AND fihDataCompet = ?"
		' The values in loValores must be added in the same order as their "?" marks appear in the
		' text. That is why each Add sits right beside its clause.
		loValores.Add(llCompetencia)
		If lbArea Then lsSql = lsSql & " INNER JOIN CAD_AREA_LOTACAO ON CAD_AREA_LOTACAO.CodLotacao = fihCodLotacao"
		lsSql = lsSql & " LEFT JOIN PESSOA_FUNC ON pfuCodPessoa = mteCodPessoa"
		lsSql = lsSql & " LEFT JOIN GPRS ON grpCodEmpresa = mteCodEmpresa AND grpCodGRPS = pfuCodGRPS"
		lsSql = lsSql & " LEFT JOIN FILIAL ON filCodEmpresa = mteCodEmpresa AND filNroFilial = mteNroFilial"
		lsSql = lsSql & " WHERE mteCandidato = 0 AND tppTipoFisJur = 1"
		' Only people whose FGTS termination cause is one of these codes are selected.
		lsSql = lsSql & " AND pffFGTSCausaResc IN ('I1', 'I2', 'I3', 'I4', 'I5', 'L', 'U1')"
		If chkGlobal.Value <> 1 Then
			lsSql = lsSql & " AND mteCodEmpresa = ?"
			loValores.Add(HSIS.CodEmpresa)
		End If

		' The payrolls ticked in grCot (an advance, type 2, by code and characteristic only).
		lsSql = lsSql & " AND ("
		For w = 1 To VB6ArrayMethods.UBound6(vtCodFolha, 1)
			If w > 1 Then lsSql = lsSql & " OR "
			If vtTpFol(w) <> 2 Then
				lsSql = lsSql & "(fihTipoFolhaSecund = ? AND fihDtInicVigencia = ? AND fihDtFimVigencia = ? AND fihCaracFolha = ?)"
				loValores.Add(vtCodFolha(w))
				' The dates go through CDate, so fGrrfComando sends them as 19-character text.
				loValores.Add(CDate(vtDtInicVigencia(w)))
				loValores.Add(CDate(vtDtFimVigencia(w)))
				loValores.Add(vtCaracFolha(w))
			Else
				lsSql = lsSql & "(fihTipoFolhaSecund = ? AND fihCaracFolha = ?)"
				loValores.Add(vtCodFolha(w))
				loValores.Add(vtCaracFolha(w))
			End If
		Next
		lsSql = lsSql & ")"

		' The areas ticked on tab 3.
		If lbArea Then
			lsSql = lsSql & " AND ("
			' When the lotation company is "000", sCarregaArea shows no company prefix, so the
			' codes come from vtCodArea. Otherwise each ticked item is split on " - ": for
			' example, "001 - 7   - Vendas" gives company "001" and code "7".
			If Trim(CR77Lib.P_EmpLotac) = "000" Then
				For w = 1 To VB6ArrayMethods.UBound6(vtCodArea, 1)
					If w > 1 Then lsSql = lsSql & " OR "
					lsSql = lsSql & "(CAD_AREA_LOTACAO.CodEmpresa = ? AND CAD_AREA_LOTACAO.CodArea = ?)"
					loValores.Add(CR77Lib.P_EmpLotac)
					loValores.Add(vtCodArea(w))
				Next
			Else
				Dim lbPrimeira As Boolean = True
				For w = 0 To lstArea.ListCount - 1
					If lstArea.get_Selected(w) Then
						lsPartes = Split(lstArea.get_List(w), " - ")
						If Not lbPrimeira Then lsSql = lsSql & " OR "
						lbPrimeira = False
						lsSql = lsSql & "(CAD_AREA_LOTACAO.CodEmpresa = ? AND CAD_AREA_LOTACAO.CodArea = ?)"
						loValores.Add(Trim(lsPartes(0)))
						' An item with no separator gives an empty area code.
						loValores.Add(If(lsPartes.Length > 1, Trim(lsPartes(1)), ""))
					End If
				Next
			End If
			lsSql = lsSql & ")"
		End If

		' Lote of a collective termination and the interval of termination dates.
		If Trim(txIdProc.Text) <> "" Then
			lsSql = lsSql & " AND rscIdSelecao = ?"
			loValores.Add(Trim(txIdProc.Text))
		End If
		If VB6Methods.IsDate6(txeDataInicio.FormattedText) Then
			lsSql = lsSql & " AND pffDtRescisao >= ?"
			' .Date drops any time part, so the interval compares whole days.
			loValores.Add(CDate(txeDataInicio.FormattedText).Date)
		End If
		If VB6Methods.IsDate6(txeDataFinal.FormattedText) Then
			lsSql = lsSql & " AND pffDtRescisao <= ?"
			loValores.Add(CDate(txeDataFinal.FormattedText).Date)
		End If
		lsSql = lsSql & " ORDER BY mteCodEmpresa, mteNroFilial, mteCodPessoa"

		loCmd = fGrrfComando(lsSql, loValores.ToArray())
		rs = loCmd.Execute()
		Do While Not rs.EOF
			' When any collaborator is ticked, only the login company's ticked people pass. Rows
			' of other companies in a global run are then left out.
			If loMarcados.Count = 0 OrElse (CStr(rs.Fields("mteCodEmpresa").Value) = HSIS.CodEmpresa AndAlso loMarcados.Contains(CInt(rs.Fields("mteCodPessoa").Value))) Then
				liTpTom = 0
				lsInscrTom = ""
				If Not IsDBNull(rs.Fields("grpTipoRecolhimento").Value) Then
					' Only GPS types 2 and 3 get a tomador. The CEI is preferred, and the CNPJ is
					' used when the CEI is blank. Any other type stores 0 and "".
					If CInt(rs.Fields("grpTipoRecolhimento").Value) = 2 Or CInt(rs.Fields("grpTipoRecolhimento").Value) = 3 Then
						If Trim("" & rs.Fields("filCEINumero").Value) <> "" Then
							liTpTom = 2
							lsInscrTom = Trim("" & rs.Fields("filCEINumero").Value)
						Else
							liTpTom = 1
							lsInscrTom = Trim("" & rs.Fields("filCGCCompleto").Value)
						End If
					End If
				End If
				fGrrfComando("INSERT INTO GRRF_TRAB (grtCodEmpresa, grtNroFilial, grtCodPessoa, grtTpInscrTom, grtInscrTom) VALUES (?, ?, ?, ?, ?)", _
				             CStr(rs.Fields("mteCodEmpresa").Value), CInt(rs.Fields("mteNroFilial").Value), CInt(rs.Fields("mteCodPessoa").Value), _
				             liTpTom, VB.Right(lsInscrTom, 14)).Execute()
				liTotal = liTotal + 1
				' The ORDER BY means companies enter the list in code order, each once.
				If Not pEmpresas.Contains(CStr(rs.Fields("mteCodEmpresa").Value)) Then pEmpresas.Add(CStr(rs.Fields("mteCodEmpresa").Value))
			End If
			rs.MoveNext()
		Loop
		rs.Close()

		Return liTotal
	End Function

	''' <summary>How many workers in GRRF_TRAB already had a GRRF generated in this competência.</summary>
	Private Function fGrrfJaGerados() As Integer
		Dim rs As ADODB.Recordset
		Dim lsSql As String

		' Joining GRRF_TRAB counts only people in the current selection. DISTINCT counts a person
		' once even with several termination rows.
		lsSql = "SELECT COUNT(DISTINCT rscCodPessoa) AS N FROM SELECAO_RESCISAO INNER JOIN GRRF_TRAB ON grtCodPessoa = rscCodPessoa"
		lsSql = lsSql & " WHERE rscCompetRescisao = ? AND rscGeracaoGRRF = 1"
		If chkGlobal.Value = 1 Then
			rs = fGrrfComando(lsSql, llCompetencia).Execute()
		Else
			rs = fGrrfComando(lsSql & " AND grtCodEmpresa = ?", llCompetencia, HSIS.CodEmpresa).Execute()
		End If
		' An empty result counts as zero.
		fGrrfJaGerados = If(rs.EOF, 0, CInt(Val("" & rs.Fields("N").Value)))
		rs.Close()
	End Function

	''' <summary>
	''' Writes the GRRF rows (Parte1 250 + Parte2 110 characters each, in oGrrf's sort order: 00
	''' first, 90 last) to a file the user names. Returns the file name, or "" when cancelled.
	''' </summary>
	Private Function fGrrfExporta() As String
		Dim loDlg As New System.Windows.Forms.SaveFileDialog
		Dim loLinhas As New System.Text.StringBuilder

		loDlg.Title = "Arquivo da GRRF"
		loDlg.Filter = "Arquivo GRRF (*.re)|*.re|Todos os arquivos (*.*)|*.*"
		loDlg.FileName = "GRRF.re"
		loDlg.OverwritePrompt = True
		If loDlg.ShowDialog(Me) <> System.Windows.Forms.DialogResult.OK Then Return ""

		oGrrf.CodEmpresa = HSIS.CodEmpresa
		oGrrf.MontaSet(If(chkGlobal.Value = 1, 1S, 0S))
		Do While oGrrf.Retorno = 0
			' Parte1 is padded or cut to exactly 250 characters, so a 240-character Parte1 gets 10
			' spaces. Parte2 is appended unchanged.
			loLinhas.Append(VB.Left(oGrrf.Parte1 & Space(250), 250)).Append(oGrrf.Parte2).Append(vbCrLf)
			oGrrf.LeProximo()
		Loop
		' Code page 28591 writes one byte per character, so accented letters do not change the
		' byte length of a line.
		System.IO.File.WriteAllText(loDlg.FileName, loLinhas.ToString(), System.Text.Encoding.GetEncoding(28591))
		Return loDlg.FileName
	End Function

	''' <summary>True when a date box holds any digit.</summary>
	Private Function fGrrfTemData(ByVal pMsk As VB6MaskEdBox) As Boolean
		' "*#*" matches when any digit appears anywhere. A box showing only mask placeholders
		' gives False.
		Return pMsk.FormattedText Like "*#*"
	End Function

	''' <summary>A command on the login connection with its values as "?" parameters.</summary>
	Private Function fGrrfComando(ByVal pSql As String, ByVal ParamArray pValores() As Object) As ADODB.Command
		Dim loCmd As New ADODB.Command
		loCmd.ActiveConnection = HSIS.BDConexao
		loCmd.CommandText = pSql
		For Each lvValor As Object In pValores
			If lvValor Is Nothing Then
				' Nothing becomes a null text parameter of size 1.
				loCmd.Parameters.Append(loCmd.CreateParameter("", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 1, DBNull.Value))
			ElseIf TypeOf lvValor Is Integer OrElse TypeOf lvValor Is Short Then
				' Only Integer and Short become integer parameters. Other numeric types, such as
				' Long, fall to the text branch below and are sent as strings.
				loCmd.Parameters.Append(loCmd.CreateParameter("", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 4, CInt(lvValor)))
			ElseIf TypeOf lvValor Is Date Then
				loCmd.Parameters.Append(loCmd.CreateParameter("", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 19, lvValor))
			Else
				' The size is at least 1, so an empty string still gives a valid parameter.
				loCmd.Parameters.Append(loCmd.CreateParameter("", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(Len(CStr(lvValor)), 1), CStr(lvValor)))
			End If
		Next
		Return loCmd
	End Function

End Class
