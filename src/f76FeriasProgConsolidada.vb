' Builds a consolidated vacation-programming table for the twelve months of the entered competence
' year and prints it through a Crystal report manager. sImprime checks the competence (yyyymm) and
' the chosen person types, fills twelve monthly periods in vCpt and clears the consolidated table.
' It then walks each active registration month by month, taking filial, lotação and cargo from
' FICHAFINANC_HEADER through fBuscaDados, falling back to the registration row, and writes one
' record per person-month through fGravaTabelaProg. The form-level Sql buffer is overwritten by
' every helper, and nroPoslot must be set before the loop because both the loop and
' fGravaTabelaProg truncate lotação codes with it. The report switches reuse the same option
' controls that shaped the saved keys.
Partial Friend Class f76FeriasProgConsolidada
	Inherits VBLibrary.VB6Form

	''' <summary>
	''' Shared by every query in the form; each helper overwrites it, so a query built here must be
	''' executed before another helper is called.
	''' </summary>
	Dim Sql As String = ""
	''' <summary>
	''' Common FROM/WHERE tail, so the count query and the detail query in sImprime select exactly
	''' the same rows.
	''' </summary>
	Dim Sqln As String = ""
	Dim lsDtCompet As String = ""
	Dim llCompetencia As Integer
	''' <summary>
	''' Two-character person-type codes of the selected list entries, grown with ReDim Preserve in
	''' sImprime.
	''' </summary>
	Dim vtTipoPessoa() As String
	Dim AcmSalario As Double
	Dim dtInicio As Object
	Dim dtFim As Object
	Dim mm As Short
	Dim aa As Short
	Dim dd As Short
	''' <summary>
	''' Progress percentage added per person-month step.
	''' </summary>
	Dim p As Object
	''' <summary>
	''' Running count of processed person-months, driving the progress bar.
	''' </summary>
	Dim aux As Object
	''' <summary>
	''' Number of leading lotação characters kept; 17 keeps the whole code.
	''' </summary>
	Dim nroPoslot As Short
	Dim IPrBar As Boolean

	Dim o76PrgFerCons As New o76PrgFerCons
	''' <summary>
	''' Sequence chosen in the lotação picklist, turned into nroPoslot by CR_fNroPosLot.
	''' </summary>
	Dim SubDivisao As Short


	Dim Report1 As New CRRelMgr80.CRGerenciadorRelatorios
	''' <summary>
	''' Only indices 1 to 12 are filled, one per month of the competence year.
	''' </summary>
	Dim vCpt() As TD_DtCompet
	Dim dsettrb As ADODB.Recordset

	''' <summary>
	''' Returns True even when no header row matches; the outputs then stay 0 and empty, and
	''' sImprime fills them from the registration row.
	''' </summary>
	Private Function fBuscaDados(pCdPes As Integer, pCompet As Integer, pDtInic As Object, ByRef PNroFilial As Short, ByRef pCodLotacao As String, ByRef pCodCargo As String) As Boolean


		On Error GoTo L1

		PNroFilial = 0
		pCodLotacao = ""
		pCodCargo = ""

		Sql = "Select fihNroFilial,fihCodLotacao,fihCodCargo From FICHAFINANC_HEADER"
		Sql = Sql & " Where fihCodPessoa = " & pCdPes
		Sql = Sql & " AND fihDtInicVigencia = " & CR77Lib.oLib.CR_FormatData(pDtInic, HSIS.BDClasse)
		Sql = Sql & " AND fihDataCompet = " & pCompet

		Dim rsFic As ADODB.Recordset
		rsFic = HSIS.BDConexao.Execute(Sql)

		' Only the first matching row is read.
		If Not rsFic.EOF Then

			PNroFilial = CShort(rsFic.Fields("fihNroFilial").Value)

			pCodLotacao = Trim(CStr(rsFic.Fields("fihCodLotacao").Value))

			pCodCargo = Trim(CStr(rsFic.Fields("fihCodCargo").Value))

		End If


		fBuscaDados = True

L0:
		If Not rsFic Is Nothing Then rsFic.Close()
		rsFic = Nothing
		Exit Function

L1:
		' Result 5 resumes at the next statement; any other result returns False after closing the
		' recordset at L0.
		Select Case CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString, 0, "Busca Dados")
			Case 5
				Resume Next
		End Select

		fBuscaDados = False
		Resume L0


	End Function

	''' <summary>
	''' Saves one person-month record with TotalColab 1, and ColabProgr 1 only when
	''' PROGRAMACAO_FERIAS already has a row for this person and competence.
	''' </summary>
	Private Function fGravaTabelaProg(pCdPes As Integer, pCompet As Integer, PNroFilial As Short, pCodLot As String, pCodCargo As String) As Boolean

		On Error GoTo L1

		Sql = "Select * From PROGRAMACAO_FERIAS Where"
		Sql = Sql & " prfCodPessoa = " & pCdPes

		Sql = Sql & " AND prfCompetFerias = " & pCompet

		Dim rsTbl As ADODB.Recordset
		rsTbl = HSIS.BDConexao.Execute(Sql)

		Dim Tem As Short

		If Not rsTbl.EOF Then
			Tem = 1
		Else
			Tem = 0
		End If

		' Informa os dados a serem salvos
		With o76PrgFerCons
			.CodEmpresa = HSIS.CodEmpresa

			' The structure option decides the grouping key: no structure stores filial 0 and
			' seventeen zeros; filial keeps the filial with zero lotação; lotação keeps the
			' lotação code.
			If Me.opEstrLot(0).Value = True Then
				'Sem Estrutura
				.NroFilial = 0
				.CodLotacao = VBLibrary.VB6Methods.String6(17, "0")
			ElseIf Me.opEstrLot(1).Value = True Then
				'Filial
				.NroFilial = PNroFilial
				.CodLotacao = VBLibrary.VB6Methods.String6(17, "0")
			ElseIf Me.opEstrLot(2).Value = True Then
				'Lotação
				If Me.chkAgrupLotac.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
					' Grouping by lotação drops the filial so equal lotações across filiais share
					' one key.
					.NroFilial = 0
				Else
					.NroFilial = PNroFilial
				End If
				If Me.chkSubDivisao.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
					' With subdivision only the leading nroPoslot characters are kept, e.g.
					' nroPoslot 5 turns "01020300000000000" into "01020".
					.CodLotacao = Trim(Mid(Trim(pCodLot), 1, nroPoslot))
				Else
					.CodLotacao = pCodLot
				End If
			End If

			If chkQbrCargo.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
				.CodCargo = pCodCargo
			Else
				' Without the cargo break every person shares cargo "0", so totals are not split
				' by cargo.
				.CodCargo = "0"
			End If

			.CodPessoa = pCdPes
			.DataCompet = pCompet
			.TotalColab = 1
			.ColabProgr = Tem

			' Both calls run only after every key and count field above is set.
			.BuscaChave()
			.Salva()

		End With

		fGravaTabelaProg = True

L0:
		If Not rsTbl Is Nothing Then rsTbl.Close()
		rsTbl = Nothing
		Exit Function

L1:
		Select Case CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString, 0, "Geração Tabela Programação de Férias")
			Case 5
				Resume Next
		End Select

		fGravaTabelaProg = False
		Resume L0


	End Function

	''' <summary>
	''' Clears every person-type selection.
	''' </summary>
	Private Sub cmdDesTodos_Click() Handles cmdDesTodos.Click

		Dim i As Short

		For i = 0 To LstTpPess.ListCount - 1
			LstTpPess.Selected(i) = False

		Next i

	End Sub


	Private Sub sImprime()

		On Error GoTo L2

		Dim fOk As Short
		Dim ii As Short

		Dim lNroFilial As Short
		Dim X As Integer
		Dim sCodLot, sCodCargo As String
		Dim x2 As Short
		Dim lTotReal As Integer
		Dim dInicio As Object = Nothing

		sCodLot = ""
		sCodCargo = ""

		' Re-reads the mask here instead of trusting the values left by mskCompet_LostFocus.
		If CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet) <> "" Then
			llCompetencia = CInt(CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet))
			lsDtCompet = CStr(CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet))
		Else
			llCompetencia = 0
			lsDtCompet = ""
		End If

		' Verifica a Competencia

		x2 = 0

		If Trim(mskCompet.Text) = "" Then
			fOk = CR77Lib.oErr.CR_Msg(130, 16, "Crítica")
			mskCompet.SetFocus()
			Exit Sub
		End If

		' The year comes from the first four characters and must lie between 1900 and 9999.
		If Val(Microsoft.VisualBasic.Left(lsDtCompet, 4)) < 1900 Or Val(Microsoft.VisualBasic.Left(lsDtCompet, 4)) > 9999 Then
			fOk = CR77Lib.oErr.CR_Msg(130, 16, "Crítica")
			mskCompet.SetFocus()
			Exit Sub
		End If

		' String comparison works because the month is always two zero-padded digits, "01" to
		' "12".
		If Microsoft.VisualBasic.Right(lsDtCompet, 2) < "01" Or Microsoft.VisualBasic.Right(lsDtCompet, 2) > "12" Then
			fOk = CR77Lib.oErr.CR_Msg(21, 16, "Crítica")
			mskCompet.SetFocus()
			Exit Sub
		End If

		' Verifica os tipos de pessoa selecionados

		X = 0

		' Each selected entry contributes its first two characters, so "01 - name" gives "01".
		For ii = 0 To LstTpPess.ListCount - 1
			If LstTpPess.Selected(ii) = True Then

				ReDim Preserve vtTipoPessoa(X)
				vtTipoPessoa(X) = Mid(CStr(LstTpPess.List(ii)), 1, 2)

				X = X + 1
			End If
		Next ii

		If X = 0 Then
			VBLibrary.VB6Methods.MsgBox6("Selecione um Tipo de Pessoa!", MsgBoxStyle.Critical, "Crítica")
			Exit Sub
		End If


		' Subdivision needs a lotação chosen in the picklist first.
		If Me.chkSubDivisao.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
			If Me.txSubDvLot.Text = "" Then
				fOk = CR77Lib.oErr.CR_Msg(24, 16, "Crítica")
				cmdPLst.SetFocus()
				Exit Sub
			End If
		End If

		VisualBasic6_Support.Screen6.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

		' "202403" gives aa 2024; the loop below covers all twelve months of aa whatever month was
		' entered.
		aa = CShort(Val(Microsoft.VisualBasic.Mid(lsDtCompet, 1, 4)))
		mm = CShort(Val(Microsoft.VisualBasic.Mid(lsDtCompet, 5, 2)))

		For ii = 1 To 12

			ReDim Preserve vCpt(ii)

			dd = CR77Lib.oLib.CR_fUltimoDiaMes(ii, aa)

			' For aa 2024 and ii 3: DataCompet 202403, start "01/03/2024", end dd from
			' CR_fUltimoDiaMes followed by "/03/2024".
			vCpt(ii).DataCompet = CInt(Val(CStr(aa) & VBLibrary.VB6Methods.Format6(ii, "0#")))
			vCpt(ii).DtInicVigencia = "01" & "/" & VBLibrary.VB6Methods.Format6(ii, "0#") & "/" & CStr(aa)
			vCpt(ii).DtFimVigencia = CStr(dd) & "/" & VBLibrary.VB6Methods.Format6(ii, "0#") & "/" & CStr(aa)

		Next


		' January 1 of the year; registrations terminated on or before it are left out of both
		' queries.
		dInicio = vCpt(1).DtInicVigencia

		' Excluir a Tabela da Programação de Férias Consolidada
		o76PrgFerCons.CodEmpresa = HSIS.CodEmpresa
		o76PrgFerCons.Exclui()

		' Must be set before the loop, since the loop and fGravaTabelaProg both cut lotação codes
		' to this length.
		If Me.opEstrLot(2).Value = True And Me.chkSubDivisao.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
			nroPoslot = CR77Lib.oModObj.CR_fNroPosLot(SubDivisao)
		Else
			nroPoslot = 17
		End If

		With CR77Lib.oProgresso
			.CR_iAtivaGlobal = False
			.CR_iPermiteInterromper = False
			.CR_iTituloJanela = "Consolidado da Programação de Férias"
			.CR_iTituloProcesso = "Inicializando ..."
			fOk = .CR_SetProgresso("", 0)
		End With

		Sqln = " From "
		Sqln = Sqln & " MATRICULA_EXTERNA, PESSOA_FIS_FUNC, PESSOA_FUNC,PESSOA_PESS"
		Sqln = Sqln & " Where"
		Sqln = Sqln & " MATRICULA_EXTERNA.mteCodEmpresa = '" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
		Sqln = Sqln & " AND MATRICULA_EXTERNA.mteCodPessoa = PESSOA_FIS_FUNC.pffCodPessoa"
		Sqln = Sqln & " AND MATRICULA_EXTERNA.mteCodPessoa = PESSOA_FUNC.pfuCodPessoa"
		Sqln = Sqln & " AND MATRICULA_EXTERNA.mteCodPessoa = PESSOA_PESS.pesCodPessoa"

		' Builds the IN list with quotes doubled, e.g. codes "01" and "03" give In ('01','03'; the
		' closing parenthesis is added after the loop.
		For ii = 0 To CShort(VBLibrary.VB6ArrayMethods.UBound6(vtTipoPessoa, 1))

			If ii = 0 Then

				Sqln = Sqln & " AND PESSOA_PESS.pesTipoPessoa In ('" & Replace(vtTipoPessoa(ii), "'", "''") & "'"

			Else

				Sqln = Sqln & ",'" & Replace(vtTipoPessoa(ii), "'", "''") & "'"

			End If

		Next ii

		Sqln = Sqln + ")"
		Sqln = Sqln & " AND (PESSOA_FIS_FUNC.pffDtRescisao Is Null OR"
		Sqln = Sqln & " PESSOA_FIS_FUNC.pffDtRescisao > "
		Sqln = Sqln & CR77Lib.oLib.CR_FormatData(dInicio, HSIS.BDClasse) & ")"

		Sql = "Select Count(mteCodPessoa) As Total"
		Sql = Sql & Sqln

		dsettrb = HSIS.BDConexao.Execute(Sql)

		' A zero count jumps to cleanup without printing, which also keeps the division below from
		' seeing zero.
		If dsettrb.Fields("Total").Value = 0 Then
			GoTo L1
		End If

		' Each person counts twelve steps: 50 people give 600 steps and p of about 0.1667, so aux
		' * p reaches 100 on the last step.
		p = 100 / (dsettrb.Fields("Total").Value * 12)
		lTotReal = dsettrb.Fields("Total").Value * 12
		aux = 0


		Sql = "Select mteNroFilial, mteCodPessoa, mteNroMatrExterno, pffCodCargo, pffDtRescisao, pfuCodLotacao, pfuDtInicioContrato"

		Sql = Sql & Sqln

		Sql = Sql & " ORDER BY mteCodPessoa ASC"

		dsettrb.Close()
		dsettrb = Nothing
		dsettrb = HSIS.BDConexao.Execute(Sql)

		' x2 records the stage reached so the error handler can report it with the registration
		' number; 0 means outside the row loop.
		x2 = 1

		Do While Not dsettrb.EOF

			For ii = 1 To 12

				' A terminated registration counts in a month only if the termination is after the
				' month end and the contract began by then; the dates are compared as "yyyy/mm/dd"
				' strings, which sort in date order.
				If Not IsDBNull(dsettrb.Fields("pffDtRescisao").Value) Then

					If VBLibrary.VB6Methods.Format6(dsettrb.Fields("pffDtRescisao").Value, "yyyy/mm/dd") > VBLibrary.VB6Methods.Format6(vCpt(ii).DtFimVigencia, "yyyy/mm/dd") And VBLibrary.VB6Methods.Format6(dsettrb.Fields("pfuDtInicioContrato").Value, "yyyy/mm/dd") <= VBLibrary.VB6Methods.Format6(vCpt(ii).DtFimVigencia, "yyyy/mm/dd") Then

						x2 = 2
						If Not fBuscaDados(dsettrb.Fields("mteCodPessoa").Value, vCpt(ii).DataCompet, vCpt(ii).DtInicVigencia, lNroFilial, sCodLot, sCodCargo) Then
							GoTo L1
						End If

						x2 = 3

						' A header that gave no filial falls back to the registration's filial.
						If lNroFilial = 0 Then lNroFilial = dsettrb.Fields("mteNroFilial").Value

						x2 = 4
						If sCodLot = "" Then
							If IsDBNull(dsettrb.Fields("pfuCodLotacao").Value) Then
								sCodLot = ""
							Else
								sCodLot = Trim(dsettrb.Fields("pfuCodLotacao").Value)
							End If
						End If

						x2 = 5
						' Truncated here as well, so the fallback lotação from the registration
						' also respects nroPoslot.
						sCodLot = Mid(sCodLot, 1, nroPoslot)

						If sCodCargo = "" Then
							If IsDBNull(dsettrb.Fields("pffCodCargo").Value) Then
								sCodCargo = ""
							Else
								sCodCargo = Trim(dsettrb.Fields("pffCodCargo").Value)
							End If
						End If

						x2 = 6
						' A failed save aborts to cleanup and the report is not printed.
						If Not fGravaTabelaProg(dsettrb.Fields("mteCodPessoa").Value, vCpt(ii).DataCompet, lNroFilial, sCodLot, sCodCargo) Then GoTo L1
						x2 = 7
					End If

				Else

					' A registration without termination counts from the month its contract began.
					If VBLibrary.VB6Methods.Format6(dsettrb.Fields("pfuDtInicioContrato").Value, "yyyy/mm/dd") <= VBLibrary.VB6Methods.Format6(vCpt(ii).DtFimVigencia, "yyyy/mm/dd") Then

						If Not fBuscaDados(dsettrb.Fields("mteCodPessoa").Value, vCpt(ii).DataCompet, vCpt(ii).DtInicVigencia, lNroFilial, sCodLot, sCodCargo) Then
							GoTo L1
						End If

						x2 = 8
						If lNroFilial = 0 Then lNroFilial = dsettrb.Fields("mteNroFilial").Value

						x2 = 9
						If sCodLot = "" Then
							If IsDBNull(dsettrb.Fields("pfuCodLotacao").Value) Then
								sCodLot = ""
							Else
								sCodLot = Trim(dsettrb.Fields("pfuCodLotacao").Value)
							End If
						End If

						x2 = 10
						sCodLot = Mid(sCodLot, 1, nroPoslot)

						x2 = 11
						If sCodCargo = "" Then
							If IsDBNull(dsettrb.Fields("pffCodCargo").Value) Then
								sCodCargo = ""
							Else
								sCodCargo = Trim(dsettrb.Fields("pffCodCargo").Value)
							End If
						End If

						x2 = 12
						If Not fGravaTabelaProg(dsettrb.Fields("mteCodPessoa").Value, vCpt(ii).DataCompet, lNroFilial, sCodLot, sCodCargo) Then GoTo L1

						x2 = 13

					End If


				End If
				' Counted for every month, including skipped ones, so aux ends at lTotReal.
				aux += 1

				CR77Lib.oProgresso.CR_iTituloProcesso = "Processando ..."

				' Label reads like "Competência: 2024/03 - 15/600".
				IPrBar = CR77Lib.oProgresso.CR_SetProgresso("Competência: " & Microsoft.VisualBasic.Left(CStr(vCpt(ii).DataCompet), 4) & "/" & Microsoft.VisualBasic.Right(CStr(vCpt(ii).DataCompet), 2) & " - " & aux & "/" & lTotReal, CShort(aux * p))


			Next

			' Moves to the next registration only after all twelve months are processed.
			dsettrb.MoveNext()

		Loop

		x2 = 0

		' Passar os parametros para o LogOnServer
		CR77LibRelats.CR_s77SetRPreviewDim(Report1, "Consolidado da Programação de Férias")


		Report1.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)

		' Limits the report to the current company's consolidated rows.
		Report1.SelectionFormula = "{PROGFER_CONSOL.cprCodEmpresa} = '" & HSIS.CodEmpresa & "'"

		' Nome da Empresa
		Report1.SetFormula("NomEmpr= '" & HSIS.NomeEmpresa & "'", 0)

		Report1.SetFormula("Competencia='" & mskCompet.Text & "'", 1)

		' Quebra 0, 1 or 2 follows the same option that chose the stored keys, so report grouping
		' matches the saved data.
		If Me.opEstrLot(0).Value = True Then
			'Sem Estrutura
			Report1.SetFormula("Quebra = 0", 2)
			Report1.SetFormula("AgrupLotac = 0", 3)
		ElseIf Me.opEstrLot(1).Value = True Then
			'Filial
			Report1.SetFormula("Quebra = 1", 2)
			Report1.SetFormula("AgrupLotac = 0", 3)
		ElseIf Me.opEstrLot(2).Value = True Then
			'Lotação
			Report1.SetFormula("Quebra = 2", 2)
			If Me.chkAgrupLotac.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
				Report1.SetFormula("AgrupLotac = 1", 3)
			Else
				Report1.SetFormula("AgrupLotac = 0", 3)
			End If
		End If

		If Me.chkQbrCargo.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
			Report1.SetFormula("QbrCargo = 1", 4)
		Else
			Report1.SetFormula("QbrCargo = 0", 4)
		End If


		' Nome do Arquivo (Crystal Report) em Disco
		Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrcsfr", False, 0)


		' Acionando o Relatorio (Impressão)
		If Not Report1.Action(1) Then
			fOk = CR77Lib.oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
		End If

' Shared exit for success, an empty count and aborts: ends progress, closes the recordset and
' restores the pointer.
L1:
		CR77Lib.oProgresso.CR_Termina()

		If Not dsettrb Is Nothing Then dsettrb.Close()
		dsettrb = Nothing

		VisualBasic6_Support.Screen6.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
		Exit Sub

L2:
		' Inside the row loop the message adds the stage and the current registration number.
		If x2 = 0 Then
			fOk = CR77Lib.oErr.CR_ExibeErros(Err.Number, ErrorToString, 16, "Impressão", 2)
		Else
			fOk = CR77Lib.oErr.CR_ExibeErros(Err.Number, ErrorToString, 0, "Impressão - " & CStr(x2) & " (Matr.: " & dsettrb.Fields("mteNroMatrExterno").Value & ")", 2)
		End If

		CR77Lib.oProgresso.CR_Termina()

		Resume L1
		Resume
	End Sub

	''' <summary>
	''' The picklist's result arrives in PL1_Change; the hourglass set here is reset there or in
	''' PL1_TrapError.
	''' </summary>
	Private Sub cmdPLst_Click() Handles cmdPLst.Click
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
		PL1.DBClasse = HSIS.BDClasse
		SetaConexao(PL1.DBConexao)
		PL1.Tipo = CRPLst80.crEnumTipoPickList.crPlst_Normal
		PL1.Titulo = "Estrutura Lotação"
		PL1.Campo1 = "eslLotacaoNroSeql"
		PL1.Campo2 = "eslLotacaoDenominacao"
		PL1.Sql = "ESTRUTURA_LOTACAO"
		PL1.SqlOrdCod = "ORDER BY eslLotacaoNroSeql ASC"
		PL1.SqlOrdAlfa = "ORDER BY eslLotacaoDenominacao ASC"
		PL1.Ativa()
	End Sub

	Private Sub cmdSelTodos_Click() Handles cmdSelTodos.Click

		Dim i As Short

		For i = 0 To LstTpPess.ListCount - 1
			LstTpPess.Selected(i) = True
		Next i
	End Sub

	Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado

		On Error GoTo L1

		' "SAI" unloads the form and "IMPRIME" runs generation and printing.
		Select Case Button.Key

			Case "SAI"
				VBLibrary.VB6Methods.Unload6(Me)

			Case "IMPRIME"
				sImprime()

		End Select

		Exit Sub

L1:

		Dim fOk As Short = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
	End Sub

	''' <summary>
	''' Starts with no structure and the picklist disabled; the active-process counter raised at the
	''' end is lowered again in Form_Unload.
	''' </summary>
	Private Sub Form_Load() Handles MyBase.Load

		setaHelpContextID(Me)

		Me.Icon = CR77LibView.FMDI.Icon

		Me.Top = 100
		Me.Left = 3600
		CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
		CRTBAR1.CR_SetBarra("0000001")

		SetaConexao(o76PrgFerCons.BDConexao)
		o76PrgFerCons.BDClasse = HSIS.BDClasse
		sCarregaTpPess(LstTpPess)
		Me.opEstrLot(0).Value = True
		cmdPLst.Enabled = False

		Report1 = New CRRelMgr80.CRGerenciadorRelatorios
		CR77LibRelats.CR_s77SetRPreviewDim(Report1, "Consolidado da Programação de Férias")

		' Incrementando o numero de processos de Geração ativos
		CR77Lib.I_ProcGeracaoAtivo = CR77Lib.I_ProcGeracaoAtivo + 1

	End Sub

	''' <summary>
	''' Loads only types with tppTipoFisJur = 1 as "code - name", the format whose first two
	''' characters sImprime takes as the code.
	''' </summary>
	Private Sub sCarregaTpPess(ByRef pLst As VBLibrary.VB6CheckedListBox)

		On Error GoTo L1

		Dim fOk As Short
		Dim rsLGSQL As ADODB.Recordset

		pLst.Clear()

		Sql = "SELECT * FROM TIPO_PESSOA"
		Sql = Sql & " Where tppTipoFisJur = 1"

		Sql = Sql & " ORDER BY tppCodTipoPessoa ASC"

		rsLGSQL = HSIS.BDConexao.Execute(Sql)

		If Not rsLGSQL.EOF Then
			Do While Not rsLGSQL.EOF

				pLst.AddItem(rsLGSQL.Fields("tppCodTipoPessoa").Value & " - " & rsLGSQL.Fields("tppDenominacao").Value)

				rsLGSQL.MoveNext()

			Loop
			' The first item is highlighted only when at least one type exists.
			pLst.ListIndex = 0
		End If

L0:
		If Not rsLGSQL Is Nothing Then rsLGSQL.Close()
		rsLGSQL = Nothing
		Exit Sub

L1:
		' Result 5 resumes at the next statement, otherwise the recordset is closed at L0.
		fOk = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString, 0, "Exibição da Tela")
		If fOk = 5 Then
			Resume Next
		End If

		Resume L0

	End Sub

	Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload

		On Error Resume Next

		' Pairs with the increment in Form_Load; errors are ignored so unloading always goes on.
		CR77Lib.I_ProcGeracaoAtivo = CR77Lib.I_ProcGeracaoAtivo - 1
	End Sub

	Private Sub mskCompet_GotFocus() Handles mskCompet.GotFocus
		' Four-digit year then two-digit month, matching the yyyymm value sImprime splits.
		mskCompet.Mask = "####\/##"
	End Sub


	Private Sub mskCompet_LostFocus() Handles mskCompet.LostFocus

		If CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet) <> "" Then
			llCompetencia = CInt(CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet))
			lsDtCompet = CStr(CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet))
		Else
			llCompetencia = 0
			lsDtCompet = ""
		End If
	End Sub

	''' <summary>
	''' Only the lotação option enables the picklist; the other options clear the chosen subdivision
	''' text.
	''' </summary>
	Private Sub opEstrLot_Click(ByRef Index As Short)

		If Index <> 2 Then
			cmdPLst.Enabled = False
			txSubDvLot.Text = ""
		Else
			cmdPLst.Enabled = True
			cmdPLst.SetFocus()
		End If
	End Sub

	''' <summary>
	''' On success stores Retorno1 as the subdivision sequence, shows Retorno2 and forces the
	''' lotação option.
	''' </summary>
	Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
		If Status = False Then
			txSubDvLot.Text = ""
		Else
			SubDivisao = CShort(PL1.Retorno1)
			txSubDvLot.Text = PL1.Retorno2
			opEstrLot(2).Value = True
		End If

		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
	End Sub

	''' <summary>
	''' Reports the picklist error and restores the pointer set in cmdPLst_Click.
	''' </summary>
	Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
		Dim fOk As Short

		fOk = CR77Lib.oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
	End Sub

End Class
