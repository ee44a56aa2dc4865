' Validates the form's choices and prints a calculation-memory report through Report1. It builds a
' selection formula in `{TABLE.field}` syntax from global payroll settings in CR77Lib and from the
' user's scope: all, a branch, a branch plus lotação, or one person. The event handlers fill the
' shared fields: cbFilial_Click sets iNroFilial, PL1_Change sets the lotação, process id and
' wgCodGrupo, and CRMATR1_Resposta sets lCodPessoa. sImprime reads these fields when the toolbar's
' IMPRIME button is clicked. Form_Load must run first, because it sets lCodPessoa to -1, loads the
' branches and enables the date frames according to CR77Lib.PC_iTipoFlCalc.
Partial Friend Class f76MemoriaCalculoImp
	
	'Código WEB
	Dim sCodAgrupMatr As String = ""
	''' <summary>
	''' Person chosen in the matriculation selector; -1 means none, and sImprime then refuses an
	''' individual print.
	''' </summary>
	Dim lCodPessoa As Integer

	''' <summary>
	''' Replaced by a new instance in Form_Load and reused for every print, so sImprime clears its
	''' subreports each time.
	''' </summary>
	Dim Report1 As New CRRelMgr80.CRGerenciadorRelatorios
	''' <summary>
	''' Rubric group code from picklist 4; reset to 0 when that pick is cancelled, and set to 15 by
	''' sImprime when the group text is blank.
	''' </summary>
	Dim wgCodGrupo As Short
	''' <summary>
	''' Branch number from cbFilial, or -1 when no item is selected.
	''' </summary>
	Dim iNroFilial As Short
	''' <summary>
	''' Any runtime error jumps to Err_Renamed, which shows the error and resumes at Exit_Renamed to
	''' restore the cursor. Validation exits happen before the hourglass is set, so they leave the
	''' cursor alone.
	''' </summary>
	Private Sub sImprime()
		
		On Error GoTo Err_Renamed
		Dim SelectionFormula As String
		Dim sSelFilFun As String
		Dim vSelDataIni, vSelDataFim As Object
		Dim sMsg As Short
		
		SelectionFormula = ""
		sSelFilFun = ""
		vSelDataIni = Nothing
		vSelDataFim = Nothing
		' Dates are checked only for calculation types 2 and 3, the same types for which Form_Load
		' enables frDatas. For other types vSelDataIni stays Nothing and is never converted,
		' because the date-range clauses below are limited to those types too.
		If (CR77Lib.PC_iTipoFlCalc = 2) Or (CR77Lib.PC_iTipoFlCalc = 3) Then
			If Not (VBLibrary.VB6Methods.IsDate6(txeDataInicio.FormattedText)) Then
				CR77Lib.oErr.CR_Msg(22, 64, "Crítica")
				txeDataInicio.SetFocus()
				Exit Sub
			End If
			If Not (VBLibrary.VB6Methods.IsDate6(txeDataFinal.FormattedText)) Then
				CR77Lib.oErr.CR_Msg(22, 64, "Crítica")
				txeDataFinal.SetFocus()
				Exit Sub
			End If
			vSelDataIni = txeDataInicio.FormattedText
			vSelDataFim = txeDataFinal.FormattedText
		End If
		If optOpc(2).Value Then 
			If Trim(txLotac.Text) = "" Then
				CR77Lib.oErr.CR_Msg(698, 64, "Crítica")
				cmdPLst(0).SetFocus()
				Exit Sub
			End If
		End If
		
		If optOpc(3).Value Then 
			' -1 is the "no person" marker set by Form_Load or by a failed selection.
			If lCodPessoa = -1 Then
				CR77Lib.oErr.CR_Msg(289, 64, "Crítica")
				Exit Sub
			End If
		End If
		
		If opTpRel(1).Value Then 
			If Trim(txDenomGrupo.Text) = "" Then
				wgCodGrupo = 15
			End If
		End If
		
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
		' Inicializa Gerenciador de Relatorios
		Report1.SubreportToChange = ""
		' Removes subreports added by an earlier print, so the InfCompl subreport added below does
		' not pile up on repeated prints.
		Report1.ClearSubRelatorios() 
		CR77LibRelats.CR_s77SetRPreviewDim(Report1, Me.Caption)
		
		With CR77Lib.CR_oRegConexao
			' The parentheses pass copies of the connection fields, so a ByRef parameter cannot
			' change the stored connection record.
			Report1.LogOnServer((.FonteDados), (.UserID), (.UserPWD))
		End With 
		
		' Formula de selecao principal
		SelectionFormula = "{MATRICULA_EXTERNA.mteCodEmpresa} = '" & CR77LibLogin.HSIS.CodEmpresa & "' and "
		' Scope option 0 adds no filter here. Each clause ends in " and " so the next one can be
		' appended; for example, branch 3 adds "{FICHAFINANC_HEADER.fihNroFilial} = 3 and ".
		If optOpc(1).Value Then 
			SelectionFormula = SelectionFormula & " {FICHAFINANC_HEADER.fihNroFilial} = " & iNroFilial & " and "
		Else
			If optOpc(2).Value Then 
				SelectionFormula = SelectionFormula & " {FICHAFINANC_HEADER.fihNroFilial} = " & iNroFilial & " and " & "{FICHAFINANC_HEADER.fihCodLotacao} = '" & txLotac.Text & "' and "
			Else
				If optOpc(3).Value Then 
					' ha erro na identificação da pessoa
					If lCodPessoa = -1 Then
						SelectionFormula = SelectionFormula & "{MATRICULA_EXTERNA.mteCandidato} = 0 and "
					Else
						SelectionFormula = SelectionFormula & "{MATRICULA_EXTERNA.mteCodPessoa} = " & lCodPessoa & "  and "
					End If
				End If
			End If
		End If
		' Identificação da chave de vinculação do tipo de folha
		SelectionFormula = SelectionFormula & "{TIPOFOLHA.tflCodEmpresa} in ['" & CR77Lib.P_EmpTpFolha & "', ''] and "
		' Identificação da chave de vinculação da rubrica
		SelectionFormula = SelectionFormula & "{RUBRICA.rubCodEmpresa} in ['" & CR77Lib.P_EmpRubrica & "', ''] and "
		' Identificação da chave de vinculação da lotação
		SelectionFormula = SelectionFormula & "{LOTACAO.lotCodEmpresa} in ['" & CR77Lib.P_EmpLotac & "', ''] and "
		' Identificação da competencia e tipo da folha
		SelectionFormula = SelectionFormula & "{MEMORIA_CALCULO.memDataCompet} =" & CR77Lib.PC_lCompetencia & " and"
		SelectionFormula = SelectionFormula & "{MEMORIA_CALCULO.memTipoFolhaSecund} = '" & CR77Lib.PC_sTpFolha & "' and  "
		' Dates are split into year, month and day and written as Date(y,m,d), so the formula does
		' not depend on how the date prints as text; day 5 of month 3 becomes Date(year,3,5).
		SelectionFormula = SelectionFormula & "{MEMORIA_CALCULO.memDtInicVigencia} >= Date(" & Year(CDate(CR77Lib.PC_dDtIniVig)) & "," & Month(CDate(CR77Lib.PC_dDtIniVig)) & "," & DateAndTime.Day(CDate(CR77Lib.PC_dDtIniVig)) & ") and "
		' This is the last clause of the fixed chain and has no trailing "and", so every optional
		' clause below starts with its own " AND ".
		SelectionFormula = SelectionFormula & "{MEMORIA_CALCULO.memCaracFolha} = " & CR77Lib.PC_iFolhaComplem
		' Type 2 limits the start of vigency to the typed range, and type 3 limits the termination
		' date to it. Only type 2 skips the upper vigency bound below, so for type 2 the typed
		' range is its sole upper date limit.
		If CR77Lib.PC_iTipoFlCalc = 2 Then 
			SelectionFormula = SelectionFormula & " AND {MEMORIA_CALCULO.memDtInicVigencia} in Date(" & Year(CDate(vSelDataIni)) & "," & Month(CDate(vSelDataIni)) & "," & DateAndTime.Day(CDate(vSelDataIni)) & ") to  Date(" & Year(CDate(vSelDataFim)) & "," & Month(CDate(vSelDataFim)) & "," & DateAndTime.Day(CDate(vSelDataFim)) & ")"
		ElseIf CR77Lib.PC_iTipoFlCalc = 3 Then 
			SelectionFormula = SelectionFormula & " AND {SELECAO_RESCISAO.rscDataRescisao} in Date(" & Year(CDate(vSelDataIni)) & "," & Month(CDate(vSelDataIni)) & "," & DateAndTime.Day(CDate(vSelDataIni)) & ") to  Date(" & Year(CDate(vSelDataFim)) & "," & Month(CDate(vSelDataFim)) & "," & DateAndTime.Day(CDate(vSelDataFim)) & ")"
		End If
		If CR77Lib.PC_iTipoFlCalc <> 2 Then 
			SelectionFormula = SelectionFormula & " and  {MEMORIA_CALCULO.memDtFimVigencia} <= Date(" & Year(CDate(CR77Lib.PC_dDtFimVig)) & "," & Month(CDate(CR77Lib.PC_dDtFimVig)) & "," & DateAndTime.Day(CDate(CR77Lib.PC_dDtFimVig)) & ")"
		End If
		' Monta formula de restricao 
		sSelFilFun = CR77Lib.CR_GetSqlRelRestricao(CR77LibLogin.HSIS.CodEmpresa, "{MATRICULA_EXTERNA.mteNroFilial}", "{PESSOA_FUNC.pfuCodLotacao}", CType(CR77Lib.oModObj.CR_TipoRestricao, CRRegMgr80.crEnumTipoRestricao))
		' The restriction text is appended right after the previous clause, with no connector
		' added here.
		SelectionFormula = SelectionFormula & sSelFilFun
		'Identificar PROCESSO
		If (CR77Lib.PC_iTipoFlCalc = 3 And Trim(txIdProc.Text) <> "") Then 
			SelectionFormula = SelectionFormula & " AND {SELECAO_RESCISAO.rscIdSelecao} = '" & txIdProc.Text & "'"
		End If
		' In both branches, rows are kept when the subgroup is 100, or when it is above 100 and
		' equals the row's MEMRUBRICAPRINCIPAL. The listed CustomID values also filter
		' GRUPAMENTO.gsgCodGrupo by the same group.
		If opTpRel(1).Value Then 
			'Obrigar pegar o total do valor relativo ao grupo de rubrica. (Caso seja o salário)
			If CR77LibLogin.HSIS.CustomID = "CST0227" Or CR77LibLogin.HSIS.CustomID = "CST0275" Or CR77LibLogin.HSIS.CustomID = "CST0292" Or CR77LibLogin.HSIS.CustomID = "CST0293" Then 
				SelectionFormula = SelectionFormula & " AND {GRUPAMENTO.gsgCodGrupo}  = " & wgCodGrupo
				SelectionFormula = SelectionFormula & " AND {GRUPAMENTO_RUBRICA.GRRCODGRUPO}  = " & wgCodGrupo
				SelectionFormula = SelectionFormula & " AND ({GRUPAMENTO_RUBRICA.GRRCODSUBGRUPO} = 100"
				SelectionFormula = SelectionFormula & " OR ({GRUPAMENTO_RUBRICA.GRRCODSUBGRUPO} > 100"
				SelectionFormula = SelectionFormula & " AND {GRUPAMENTO_RUBRICA.GRRCODSUBGRUPO} = {MEMORIA_CALCULO.MEMRUBRICAPRINCIPAL}))"
			Else
				SelectionFormula = SelectionFormula & " AND {GRUPAMENTO_RUBRICA.GRRCODGRUPO}  = " & wgCodGrupo
				SelectionFormula = SelectionFormula & " AND ({GRUPAMENTO_RUBRICA.GRRCODSUBGRUPO} = 100"
				SelectionFormula = SelectionFormula & " OR ({GRUPAMENTO_RUBRICA.GRRCODSUBGRUPO} > 100"
				SelectionFormula = SelectionFormula & " AND {GRUPAMENTO_RUBRICA.GRRCODSUBGRUPO} = {MEMORIA_CALCULO.MEMRUBRICAPRINCIPAL}))"
			End If
		End If
		
		' Passar as formulas
		Report1.SelectionFormula = SelectionFormula
		' Formula slots 0 and 1 receive the company name and the competence as quoted string
		' literals.
		Report1.SetFormula("NomEmpr= '" & CR77LibLogin.HSIS.NomeEmpresa & "'", 0)
		Report1.SetFormula("DtCompetAux= '" & CStr(CR77Lib.PC_lCompetencia) & "'", 1)
		
		' Report "rrmemc" has no subreport. The group report uses "rrmemo" for the listed CustomID
		' values, otherwise "rrmemn", and in both cases adds subreport InfCompl filtered by the
		' same wgCodGrupo.
		If opTpRel(0).Value Then 
			Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrmemc", False, 0)
		Else
			
			If CR77LibLogin.HSIS.CustomID = "CST0227" Or CR77LibLogin.HSIS.CustomID = "CST0275" Or CR77LibLogin.HSIS.CustomID = "CST0292" Or CR77LibLogin.HSIS.CustomID = "CST0293" Then 
				Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrmemo", False, 0)
			Else
				Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrmemn", False, 0)
			End If
			Dim subreport1 As New CRRelMgr80.CRSubRelatorio
			
			SelectionFormula = "{GRUPAMENTO_RUBRICA.GRRCODGRUPO} = " & wgCodGrupo
			subreport1.SeletionFormula = SelectionFormula
			subreport1.Nome = "InfCompl"
			
			Report1.AddSubRelatorio(subreport1)
		End If
		
		' When Action(1) converts to False, the manager's own error code and message are shown;
		' control then falls into Exit_Renamed to restore the cursor.
		If Not CBool(Report1.Action(1)) Then
			sMsg = CR77Lib.oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
		End If
		
Exit_Renamed: 
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
		Exit Sub
		
Err_Renamed: 
		sMsg = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Impressão", 0)
		Resume Exit_Renamed
	End Sub
	
	''' <summary>
	''' Picking a branch also switches the scope to option 1.
	''' </summary>
	Private Sub cbFilial_Click() Handles cbFilial.Click
		
		optOpc(1).Value = True
		
		If cbFilial.ListIndex = - 1 Then
			iNroFilial = - 1
		Else
			iNroFilial = cbFilial.ItemData(cbFilial.ListIndex)
		End If
	End Sub
	
	''' <summary>
	''' Configures the shared picklist PL1 for the given Index and opens it with Ativa; the result
	''' comes back in PL1_Change with the same index. The hourglass set here is reset only in
	''' PL1_Change or PL1_TrapError. Other indexes open PL1 with only the common settings.
	''' </summary>
	Private Sub cmdPLst_Click(ByRef Index As Short)

        Dim sSql As String = ""
		
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
		
		PL1.DBClasse = CR77LibLogin.HSIS.BDClasse
		
		Call CR77LibLogin.SetaConexao(PL1.DBConexao)
		
		PL1.Indice = Index
		
		Select Case Index
			Case 0 
				PL1.Tipo = CRPLst80.crEnumTipoPickList.crPickLstEmpresaFilial
				PL1.Titulo = "Lotação"
				PL1.CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
				' Lotações are listed for the current iNroFilial, which is -1 if no branch was
				' chosen.
				PL1.NroFilial = CShort(iNroFilial)
				PL1.Restricao = CR77Lib.oModObj.CR_TipoRestricao
				PL1.UserGrupo = CR77LibLogin.HSIS.UsrNivel
				PL1.UserID = CR77LibLogin.HSIS.UsrNome
			Case 3 
				PL1.Tipo = CRPLst80.crEnumTipoPickList.crPickLstGeral
				PL1.Titulo = "Identificação de Seleção"
				PL1.TituloCol2 = "Cód. Empresa"
				' The Access connection gets the column name in brackets after DISTINCT; other
				' database classes get it bare.
				If CR77LibLogin.HSIS.BDClasse = CRCnxMgr80.crEnumBDClasse.crEnumBDAccess Then 
                    PL1.Campo1 = CObj("DISTINCT [rscIdSelecao]")
				Else
					PL1.Campo1 = CObj("DISTINCT rscIdSelecao")
				End If
				PL1.Campo2 = CObj("mteCodEmpresa")
				' Holds only the table list and WHERE conditions, with no SELECT; the selected
				' columns come from Campo1 and Campo2. Selections are joined to persons by code
				' and limited to the competence in PC_lCompetOrig.
				sSql = "SELECAO_RESCISAO, MATRICULA_EXTERNA "
				sSql = sSql & " WHERE mteCodEmpresa='" & CR77LibLogin.HSIS.CodEmpresa & "'"
				sSql = sSql & " AND mteCandidato=0"
				sSql = sSql & " AND mteCodPessoa=rscCodPessoa"
				sSql = sSql & " AND rscCompetRescisao=" & CR77Lib.PC_lCompetOrig
				PL1.Sql = sSql
				PL1.SqlOrdCod = "ORDER BY rscIdSelecao ASC"
			Case 4 
				PL1.Tipo = CRPLst80.crEnumTipoPickList.crPickLstGeral
				PL1.Titulo = "Grupos de Rubricas"
				PL1.Campo1 = CObj("grpCodGrupo")
				PL1.Campo2 = CObj("grpDenominacao")
				PL1.Sql = "GRUPO WHERE grpCodEmpresa='" & CR77Lib.P_EmpRubrica & "'"
				PL1.SqlOrdCod = "ORDER BY grpCodGrupo ASC"
		End Select
		
		PL1.Ativa()
	End Sub
	
	Private Sub CRMATR1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short) Handles CRMATR1.Erro
		CR77Lib.oErr.CR_ExibeErros(CodErro, Descricao, 16, "Seleção de Matrícula", Tipo)
	End Sub
	
	''' <summary>
	''' Success stores the person and switches the scope to option 3. Failure resets lCodPessoa to
	''' -1, so an individual print is rejected until a new selection is made.
	''' </summary>
	Private Sub CRMATR1_Resposta(ByVal Status As Boolean) Handles CRMATR1.Resposta
        VBLibrary.VB6Methods.DoEvents6()
		If Status Then 
			With CRMATR1
				lCodPessoa = .CR_oCodPessoa
			End With 
			optOpc(3).Value = True
		Else
			lCodPessoa = -1
		End If
	End Sub
	
	Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
		
		On Error GoTo Err_Renamed
		' Only the SAI and IMPRIME keys act; any other button is ignored.
		Select Case Button.Key
			Case "SAI"
				Call VBLibrary.VB6Methods.Unload6(Me)
			Case "IMPRIME"
				Call sImprime()
		End Select
		Exit Sub
		
Err_Renamed: 
		CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
	End Sub
	
	Private Sub Form_Load() Handles MyBase.Load
		
		Call CR77Lib.setaHelpContextID(Me)
		Me.Icon = CR77LibView.FMDI.Icon
		Me.Top = 200
		Me.Left = 200
		CRTBAR1.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)
		Call CRTBAR1.CR_SetBarra("0000001")
		
		' Carregamento Inicial
		'---------------------
		
		lblLotacao.Caption = ""
		
		' Fills the branch combo, then selects the "all" scope by default.
		Call CR77Lib.oModObj.CR_sCarregaFiliais(cbFilial, 2)
		optOpc(0).Value = True
		
		' Iniciar objeto de relatórios (VB)
		Report1 = New CRRelMgr80.CRGerenciadorRelatorios
		CR77LibRelats.CR_s77SetRPreviewDim(Report1, Me.Caption)
		
		' The process-id frame applies only to type 3. The date frame applies to types 2 and 3 and
		' starts with the global vigency dates.
		If CR77Lib.PC_iTipoFlCalc = 3 Then 
			frIdRes.Enabled = True
		Else
			frIdRes.Enabled = False
		End If
		
		If CR77Lib.PC_iTipoFlCalc = 2 Or CR77Lib.PC_iTipoFlCalc = 3 Then 
			frDatas.Enabled = True
			txeDataInicio.Text = CR77Lib.PC_dDtIniVig
			txeDataFinal.Text = CR77Lib.PC_dDtFimVig
		Else
			frDatas.Enabled = False
		End If
		
		lCodPessoa = -1
		
		With CRLibMatric.MATRIC
			.Cadastro = CRSelMat80.crEnumTipoCadastro.crValNaoTem
			.Pessoa = CRSelMat80.crEnumTipoPessoa.crEmbrancoFilialOrg
			.Situacao = CRSelMat80.crEnumUltimaSituacao.crValNaoTem
			.PermiteSelecao = True
			.TituloQuadro = "Emissão Individual"
		End With 
		
		
		' If the matriculation selector cannot start, the form closes right away.
		If Not CRLibMatric.CR_fStartMATRIC(CRMATR1) Then
			Call VBLibrary.VB6Methods.Unload6(Me)
		End If
	End Sub
	
	Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload

	End Sub

	''' <summary>
	''' Status False clears the field tied to the index. Status True copies Retorno1 and Retorno2
	''' and selects the matching option: lotação selects optOpc(2), and a group selects opTpRel(1).
	''' </summary>
	Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
		If Not Status Then 
			If Indice = 0 Then 
				txLotac.Text = ""
				lblLotacao.Caption = ""
			Else
				If Indice = 3 Then 
					txIdProc.Text = ""
				Else
					If Indice = 4 Then 
						wgCodGrupo = 0
						txDenomGrupo.Text = ""
					End If
				End If
			End If
		Else
			If Indice = 0 Then 
				txLotac.Text = CStr(PL1.Retorno1)
				lblLotacao.Caption = CStr(PL1.Retorno2)
				optOpc(2).Value = True
			Else
				If Indice = 3 Then 
					txIdProc.Text = CStr(PL1.Retorno1)
				Else
					If Indice = 4 Then 
						' Val gives 0 for non-numeric text, so "12" gives 12 and "abc" gives 0.
						wgCodGrupo = CShort(Val(PL1.Retorno1))
						txDenomGrupo.Text = CStr(PL1.Retorno2)
						opTpRel(1).Value = True
					End If
				End If
			End If
		End If
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
	End Sub
	
	''' <summary>
	''' Resets the cursor that cmdPLst_Click left as an hourglass.
	''' </summary>
	Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
		
		CR77Lib.oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
	End Sub
End Class
