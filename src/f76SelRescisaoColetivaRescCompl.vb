' Lists employees that match a set of filters and then, for the rows the user checks, records a
' complementary rescission with a shared payment date and process id. cmdExecSelec_Click fills
' List1 through oSelRsc's selection cursor. Each row's text holds the registration and name, and
' its ItemData holds the person code. cmdPrograma_Click walks the checked rows, sets lNroMatric,
' sNomeColab and DT.lCodPess, then calls SalvaProgr, which reuses the same oSelRsc to look up and
' save each record. Warnings go to a log file, and a summary form opens afterwards when any were
' written.
Option Strict Off
Option Explicit On
Imports VBLibrary
Imports VB = Microsoft.VisualBasic
Partial Friend Class f76SelRescisaoColetivaRescCompl
	Inherits VBLibrary.VB6Form
	
	''' <summary>
	''' Branch filter passed to the selection; 0 stands for the "TODAS" entry, so no branch
	''' restriction applies.
	''' </summary>
	Private liFilial As Short
	Private lsCodAgrupMat As String = ""
	Private iCondicao As Short
	''' <summary>
	''' File number of the warning log; -1 marks that no file has been opened, so cleanup skips the
	''' close.
	''' </summary>
	Private ArqMsg As Short
	''' <summary>
	''' Set by SalvaProgr whenever it logs a warning; cmdPrograma_Click then uses it to decide
	''' whether to show the summary form.
	''' </summary>
	Private FlagErro As Boolean
	
	'Campos colaborador
	Private lNroMatric As Integer
	
	Private sNomeColab As String = ""
	
	Private iAvosFV As Short
	Private iAvosFP As Short
	Private iAvos13 As Short
	Private iTServico As Short
	Private iDiasFimCtr As Short
	Private sMens As String = ""
	Private llCompetResc As Integer
	
	Private lsDtCompetResc As String = ""
	
	''' <summary>
	''' Only lCodPess is used here; it holds the person being saved, and the weekday lookups also
	''' pass it.
	''' </summary>
	Private DT As TD_ParamPessoa
	
	Private ldInIAqs As String
	Private ldFimAqs As String
	
	''' <summary>
	''' The same object serves both the selection cursor in cmdExecSelec_Click and the per-person
	''' lookup and save in SalvaProgr, so every property those routines rely on is set again before
	''' each use.
	''' </summary>
	Private oSelRsc As New oSelecRescisao
	
	<System.Diagnostics.DebuggerNonUserCode()> _
	Public Sub New()
		InitializeComponents()
	End Sub
	
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub InitializeComponents()
		MyBase.ObjectIsInitializing = True
		InitializeComponent()
		cmdPlist = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPlist_011, cmdPlist_000, cmdPlist_006, cmdPlist_007, cmdPlist_008, cmdPlist_009, cmdPlist_010})
		MyBase.ObjectIsInitializing = False
	End Sub
	
	Private Sub cbCond_Click() Handles cbCond.Click
		iCondicao = cbCond.ListIndex
	End Sub
	
	Private Sub cbFilial_Click() Handles cbFilial.Click
		' Matching is on the visible text "TODAS"; every other entry carries its branch number in
		' ItemData.
		If cbFilial.List(cbFilial.ListIndex) = "TODAS" Then
			liFilial = 0
		Else
			liFilial = cbFilial.ItemData(cbFilial.ListIndex)
		End If
	End Sub
	
	Private Sub cbTpPes_Click() Handles cbTpPes.Click
		Dim lsTipoPess As String
		Dim lPos As Short
		
		lsTipoPess = ""
		
		' For other entries the type code is the text before the first hyphen, e.g.
		' "02-Mensalista" gives "02". That code and lsCodAgrupMat are passed to
		' CR_fGetAgrupMatricula, and its return value in lPos is not used afterwards.
		If cbTpPes.List(cbTpPes.ListIndex) = "TODOS" Then
			lsCodAgrupMat = ""
		Else
			lsTipoPess = cbTpPes.Text
			lPos = InStr(lsTipoPess, "-")
			lsTipoPess = VB.Left(lsTipoPess, lPos - 1)
			
			lPos = oFAD.CR_fGetAgrupMatricula(lsTipoPess, lsCodAgrupMat)
		End If
	End Sub
	
	Private Sub cmdDesmarcaTodos_Click() Handles cmdDesmarcaTodos.Click
		Dim i As Short
		For i = 0 To List1.ListCount - 1
			List1.Selected(i) = False
		Next i
	End Sub
	
	Private Sub cmdExecSelec_Click() Handles cmdExecSelec.Click
		On Error GoTo ErrorHandler
		
		'Pessoas
		Dim lsSituacao As String
		
		' An empty admission date is allowed and means no admission filter; only a filled value
		' must be a valid date.
		If txeDataAdmissao.Text <> "" Then
			If Not VB6Methods.IsDate6(txeDataAdmissao.FormattedText) Then
				Call oErr.CR_Msg(22, 64, "Crítica")
				txeDataAdmissao.SetFocus()
				Exit Sub
			End If
		End If
		
		' When only one end of a range is filled, it is copied to the other end, so entering just
		' the first lotation 10 selects exactly lotation 10. The cargo range below follows the
		' same rule.
		If txLotacI.Text = "" And txLotacF.Text <> "" Then
			txLotacI.Text = txLotacF.Text
		End If
		If txLotacI.Text <> "" And txLotacF.Text = "" Then
			txLotacF.Text = txLotacI.Text
		End If
		
		If txCargoI.Text = "" And txCargoF.Text <> "" Then
			txCargoI.Text = txCargoF.Text
		End If
		If txCargoI.Text <> "" And txCargoF.Text = "" Then
			txCargoF.Text = txCargoI.Text
		End If
		
		' Competence is mandatory and must also pass CR_fValidaCompetencia before any query runs.
		If Trim(CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet)) = "" Then
			Call oErr.CR_Msg(130, 16, "Crítica")
			txeCompet.SetFocus()
			Exit Sub
		End If
		
		If oLib.CR_fValidaCompetencia(txeCompet.FormattedText) <> CRLib80.crEnumValCompetencia.crEnumValCompCorreta Then
			Call oErr.CR_Msg(535, 16, "Crítica")
			txeCompet.SetFocus()
			Exit Sub
		End If
		
		
		' Clearing first means each run replaces the previous results instead of adding to them.
		List1.Clear()
		'**************************
		With oSelRsc
			.NroFilial = liFilial
			.CodAgrupMatric = lsCodAgrupMat
			.Condicao = cbCond.ListIndex
			.DtAdmissaoCol = If(txeDataAdmissao.Text <> "", txeDataAdmissao.FormattedText, "")
			.TpContrato = txTpContr.Text
			.LotacI = txLotacI.Text
			.LotacF = txLotacF.Text
			' A blank first cargo sends "0" for both bounds, regardless of what the second cargo
			' field holds.
			If Trim(txCargoI.Text) = "" Then
				.CargoI = "0"
				.CargoF = "0"
			Else
				.CargoI = txCargoI.Text
				.CargoF = txCargoF.Text
			End If
			
			.CompetRescisao = CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet)
			
			If Trim(txCodGPS.Text) = "" Then
				.CodGPS = 0
			Else
				.CodGPS = CShort(txCodGPS.Text)
			End If
			
			.CodArea = If(txArea.Text, "")
			
			' Opens the cursor; Retorno = 0 means a current row is available, and
			' LeProximoSelColet moves on until Retorno changes.
			.MontaSetSelColetRescCompl(HSIS.CodEmpresa)
			While .Retorno = 0
				lsSituacao = Trim(.UltSituacao)
				' Situation codes 3 to 11 get a label; any other code, including an empty one, is
				' shown as "(Ativo)". cmdPrograma_Click relies on this "registration - name  -
				' (label)" text layout.
				Select Case lsSituacao
					Case "3"
						List1.AddItem(.NroMatrExterno & " - " & .NomeExtenso & "  -  (Demitido)", -1)
					Case "4"
						List1.AddItem(.NroMatrExterno & " - " & .NomeExtenso & "  -  (Serv.Militar)", -1)
					Case "5"
						List1.AddItem(.NroMatrExterno & " - " & .NomeExtenso & "  -  (Aux.Doença)", -1)
					Case "6"
						List1.AddItem(.NroMatrExterno & " - " & .NomeExtenso & "  -  (Acid.Trabalho)", -1)
					Case "7"
						List1.AddItem(.NroMatrExterno & " - " & .NomeExtenso & "  -  (Aux.Maternidade)", -1)
					Case "8"
						List1.AddItem(.NroMatrExterno & " - " & .NomeExtenso & "  -  (Lic.s/Lantalia.)", -1)
					Case "9"
						List1.AddItem(.NroMatrExterno & " - " & .NomeExtenso & "  -  (Lic.c/Lantalia.)", -1)
					Case "10"
						List1.AddItem(.NroMatrExterno & " - " & .NomeExtenso & "  -  (Atest.Médico Doença)", -1)
					Case "11"
						List1.AddItem(.NroMatrExterno & " - " & .NomeExtenso & "  -  (Atest.Méd. Ac.Trab.)", -1)
					Case Else
						List1.AddItem(.NroMatrExterno & " - " & .NomeExtenso & "  -  (Ativo)", -1)
				End Select
				' The person code lives only in ItemData; the text is for display and for
				' recovering registration and name.
				List1.ItemData(List1.NewIndex) = .CodPessoa
				' Rows start unchecked, so nothing is saved until the user checks rows or uses
				' cmdSelTodos.
				List1.Selected(List1.NewIndex) = False
				.LeProximoSelColet()
			End While
		End With
		
		Exit Sub
ErrorHandler:
		oErr.CR_TrataErros(Err.Number, ErrorToString, 0, "Executa Seleção Coletiva")
		Exit Sub
	End Sub
	
	''' <summary>
	''' Resets only the text filters and their caption labels; the branch, person type and condition
	''' combos keep their choices.
	''' </summary>
	Private Sub cmdInicialFiltros_Click() Handles cmdInicialFiltros.Click
		
		txeDataAdmissao.Text = ""
		txTpContr.Text = ""
		txLotacI.Text = ""
		txLotacF.Text = ""
		txCargoI.Text = ""
		txCargoF.Text = ""
		txeCompet.Text = ""
		txCodGPS.Text = ""
		lblCdGrps.Caption = ""
		
		lblArea.Caption = ""
		txArea.Text = ""
	End Sub
	
	Private Sub cmdInicialParam_Click() Handles cmdInicialParam.Click
		txDtPagto.Text = ""
		Label29.Caption = ""
		txIdProc.Text = ""
	End Sub
	
	''' <summary>
	''' Index comes from the cmdPlist control array and selects the pick list. PL1_Change receives
	''' the same index and writes the choice into the matching field. Each pick list is a text type
	''' unless its case switches it to a database query.
	''' </summary>
	Private Sub cmdPlist_Click(ByRef Index As Short)
		
		MousePointer = VBRUN.MousePointerConstants.vbHourglass
		
		With PL1
			.DBClasse = HSIS.BDClasse
			SetaConexao(.DBConexao)
			
			.Tipo = CRPLst80.crEnumTipoPickList.crEnumPickListTXT
			.Indice = Index
			Select Case Index
				Case 0 'Cod GPS
					.Tipo = CRPLst80.crEnumTipoPickList.crEnumPickListBD
					
					.Titulo = "Cód. GRPS"
					
					.Campo1 = "grpCodGRPS"
					.Campo2 = "grpDenominacao"
					
					' Single quotes in the company code are doubled so the value stays inside its
					' SQL literal.
					.Sql = "GPRS WHERE grpCodEmpresa='" & Replace(HSIS.CodEmpresa, "'", "''") & "' AND (grpHabilitado = 0 OR grpHabilitado Is Null)"
					.SqlOrdCod = "ORDER BY grpCodGRPS ASC"
					.SqlOrdAlfa = "ORDER BY grpDenominacao ASC"
					
				Case 6
					.Sql = "TIPCONTR"
					.Titulo = "Tipos de Contrato"
					
				Case 7, 8 'Lotacao
					.Tipo = CRPLst80.crEnumTipoPickList.crEnumPickListBD
					.Titulo = "Lotações"
					.Campo1 = "lotCodLotacao"
					.Campo2 = "lotDenominacao"
					.Sql = "LOTACAO WHERE lotCodEmpresa='" & Replace(P_EmpLotac, "'", "''") & "' AND lotHabilitado=0"
					.SqlOrdCod = "ORDER BY lotCodLotacao ASC"
					.SqlOrdAlfa = "ORDER BY lotDenominacao ASC"
					
				Case 9, 10 'Cargo
					.Tipo = CRPLst80.crEnumTipoPickList.crEnumPickListBD
					.Titulo = "Cargos"
					.Campo1 = "CodCargo"
					.Campo2 = "Denominacao"
					.Sql = "CES_CARGO WHERE CodEmpresa='" & Replace(P_EmpCargo, "'", "''") & "' AND Habilitado=0"
					' With numeric cargo codes, sorting by code needs a numeric cast whose syntax
					' depends on BDClasse: Val for 0, Cast for 2 to 4, and TO_NUMBER otherwise.
					' Without the cast, "10" would sort before "9".
					If oModObj.CR_f76CodCargoNumerico() Then
						If HSIS.BDClasse = 0 Then
							.SqlOrdCod = "ORDER BY Val(Codcargo) ASC"
						ElseIf HSIS.BDClasse = 1 Then
							.SqlOrdCod = "ORDER BY TO_NUMBER(Codcargo) ASC"
						ElseIf HSIS.BDClasse = 2 Or HSIS.BDClasse = 3 Or HSIS.BDClasse = 4 Then
							.SqlOrdCod = "ORDER BY Cast(Codcargo as int) ASC"
						Else
							.SqlOrdCod = "ORDER BY TO_NUMBER(Codcargo) ASC"
						End If
					Else
						.SqlOrdCod = "ORDER BY Codcargo ASC"
					End If
					.SqlOrdAlfa = "ORDER BY Denominacao ASC"
					
				Case 11
					.Tipo = CRPLst80.crEnumTipoPickList.crEnumPickListBD
					.Titulo = "Cadastro de Áreas"
					.Campo1 = "CodArea"
					.Campo2 = "Denominacao"
					.Sql = "CAD_AREA Where CodEmpresa='" & Replace(P_EmpLotac, "'", "''") & "'"
					.SqlOrdAlfa = "ORDER BY Denominacao ASC"
					.SqlOrdCod = "ORDER BY CodArea ASC"
			End Select
			.Ativa()
		End With
	End Sub
	
	Private Sub cmdPrograma_Click() Handles cmdPrograma.Click
		Dim NroTmp As Short
		Dim sFname As String
		Dim i As Integer
		Dim S As String
		
		Dim AuxPos1 As Short
		Dim AuxPos2 As Short
		Dim AuxQtdLinhas As Integer
		Dim sgProgres As Single
		Dim iQtdSelec As Integer
		
		sFname = ""
		S = ""
		
		On Error GoTo ErrorHandlerFechaArq
		
		If Not VB6Methods.IsDate6(txDtPagto.FormattedText) Then
			Call oErr.CR_Msg(22, 16, "Crítica")
			txDtPagto.SetFocus()
			Exit Sub
		End If
		
		' Payment date and process id are both required, because SalvaProgr writes them into every
		' saved record.
		If txIdProc.Text = "" Then
			Call oErr.CR_Msg(24, 16, "Crítica")
			txIdProc.SetFocus()
			Exit Sub
		End If
		
		If List1.ListCount = 0 Then
			VB6Methods.MsgBox6("Nenhum Colaborador foi selecionado!", MsgBoxStyle.[OKOnly] + MsgBoxStyle.Critical, "Crítica")
			Exit Sub
		End If
		
		'Ajustando barra de progresso (pois é calculada sobre fichas existentes)
		'(necessário efetuar essa configuração uma vez que a calculo do progresso
		'é obtido através de contador).
		sgProgres = 100 / List1.ListCount
		AuxQtdLinhas = 0
		MousePointer = VBRUN.MousePointerConstants.vbHourglass
		
		' Preset to -1 so that, if FreeFile6 or the open fails, cleanup at LError does not close
		' an unopened number.
		ArqMsg = -1
		ArqMsg = VB6FileMethods.FreeFile6(0)
		' The "0000#" format pads the station to five digits, so station 7 writes RSC00007.LOG in
		' the temp directory. Output mode replaces any earlier log from the same station.
		sFname = HSIS.DiretorioTemp & "RSC" & VB6Methods.Format6(HSIS.NroEstacao, "0000#", 0, 0) & ".LOG"
		VB6FileMethods.FileOpen6(ArqMsg, sFname, OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)
		
		'   Identifica a saída para o relatório
		VB6FileMethods.FilePrintLine6(ArqMsg, "Ocorrencias Programação Coletiva de Rescisões Complementares")
		VB6FileMethods.FilePrintLine6(ArqMsg, "*-----------------------------------------------------------")
		FlagErro = False
		
		Call CR_fSetProgresso("Inicializando...", 0, "", "", 0)
		
		For i = 1 To List1.ListCount
			If List1.Selected(i - 1) Then
				'Capturando informacoes para realizar leitura/leiaute
				S = List1.List(i - 1)
				' Registration is the text before the first hyphen, and the name lies between the
				' first and second hyphens. For "123 - JOAO  -  (Ativo)", AuxPos1 = 5 gives 123,
				' and AuxPos2 = 13 gives Mid(S, 6, 6) trimmed to "JOAO".
				AuxPos1 = InStr(S, "-")
				lNroMatric = Val(Trim(VB.Left(S, AuxPos1 - 1)))
				AuxPos2 = InStr(AuxPos1 + 1, S, "-")
				sNomeColab = Trim(Mid(S, AuxPos1 + 1, (AuxPos2 - 1) - (AuxPos1 + 1)))
				
				DT.lCodPess = List1.ItemData(i - 1)
				
				Call SalvaProgr()
				iQtdSelec = iQtdSelec + 1
			End If
			
			AuxQtdLinhas = AuxQtdLinhas + 1
			
			'Preenchendo barra de progresso
			Call CR_fSetProgresso("Procesando", 1, "Programação Coletiva de Rescisões Complementares...", "", CShort(AuxQtdLinhas * sgProgres))
		Next i
		
		
		' Rows can be listed yet none checked; the loop then saves nothing and only this message
		' appears.
		If iQtdSelec = 0 Then
			VB6Methods.MsgBox6("Nenhum Colaborador foi selecionado!", MsgBoxStyle.[OKOnly] + MsgBoxStyle.Critical, "Crítica")
		End If
		
' Reached both normally and through Resume from the error handler, so the progress reset and file
' closes always run.
LError:
		'Reinicializando barra de progresso
		CR_sResetProgresso()
		VB6FileMethods.FileClose6(NroTmp)
		
		If ArqMsg <> -1 Then
			VB6FileMethods.FileClose6(ArqMsg)
		End If
		
		' The log is closed before the summary form opens; type 2 selects which summary the form
		' shows.
		If FlagErro Then
			F_REM.F_iTipoResumo = 2
			My.Forms.f76Resumo.Show(1, Nothing)
		End If
		MousePointer = VBRUN.MousePointerConstants.vbDefault
		Exit Sub
		
ErrorHandlerFechaArq:
		oErr.CR_TrataErros(Err.Number, ErrorToString, 0, "Executa Seleção Coletiva")
		Resume LError
	End Sub
	
	''' <summary>
	''' Depends on lNroMatric, sNomeColab, DT.lCodPess and ArqMsg, which cmdPrograma_Click sets
	''' before each call.
	''' </summary>
	Private Sub SalvaProgr()
		
		With oSelRsc
			.CodPessoa = DT.lCodPess
			' Branch and grouping are cleared so that MontaSet searches by person alone and the
			' list filters do not affect it.
			.NroFilial = 0
			.CodAgrupMatric = ""
			
			.IdSelecao = ""
			.TotalSet = False
			.MontaSet(HSIS.CodEmpresa)
			' A non-zero Retorno means no earlier record was found for this person. The warning is
			' logged, and the save below still runs.
			If .Retorno <> 0 Then
				'Programação anterior inexistente!
				sMens = "Programação anterior inexistente! (" & lNroMatric & " - " & sNomeColab & ")"
				FlagErro = True
				VB6FileMethods.FilePrintLine6(ArqMsg, sMens)
			End If
			
			If VB6Methods.IsDate6(txDtPagto.FormattedText) Then
				' A payment date that is a holiday for this person only adds a log line; the
				' rescission is still programmed, as the message says.
				If oModObj.CR_f77VerificaFeriado(P_EmpHorar, txDtPagto.FormattedText, DT.lCodPess) Then
					sMens = "A data de pagamento da rescisão não é dia útil! (" & lNroMatric & " - " & sNomeColab & ")" & " - Rescisão programada"
					FlagErro = True
					VB6FileMethods.FilePrintLine6(ArqMsg, sMens)
				End If
			End If
			
			.DataPagamento = txDtPagto.FormattedText
			' Complementar = 1 marks the record as complementary, and Salva(2) writes it with the
			' process id entered by the user.
			.Complementar = 1
			.IdSelecao = txIdProc.Text
			.Salva(2)
		End With
		
	End Sub
	
	Private Sub cmdSelTodos_Click() Handles cmdSelTodos.Click
		Dim i As Short
		For i = 0 To List1.ListCount - 1
			List1.Selected(i) = True
		Next i
	End Sub
	
	Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
		On Error GoTo ErrorHandler
		
		Select Case Button.Key
			Case "SAI"
				VB6Methods.Unload6(Me)
		End Select
		
		
		Exit Sub
ErrorHandler:
		oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
		Exit Sub
	End Sub
	
	Private Sub Form_Load() Handles MyBase.Load
		Call setaHelpContextID(Me)
		
		On Error GoTo ErrorHandler
		
		' Counts open processing forms; Form_Unload decrements it, so every load is matched by one
		' decrement.
		I_ProcGeracaoAtivo = I_ProcGeracaoAtivo + 1
		
		Top = 1280
		Left = 300
		
		CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
		CRTBAR1.CR_SetBarra("0000000")
		
		With oSelRsc
			SetaConexao(.BD)
			.TipoBanco = HSIS.BDClasse
		End With
		
		Call oModObj.CR_sCarregaFiliais(cbFilial, 3)
		Call oModObj.CR_sCarregaTpPess(cbTpPes, 4)
		' The order of these entries matters, because cmdExecSelec_Click sends the ListIndex as
		' Condicao: 0 = "Igual a" through 5 = "Diferente de".
		cbCond.AddItem("Igual a", -1)
		cbCond.AddItem("Maior que", -1)
		cbCond.AddItem("Menor que", -1)
		cbCond.AddItem("Maior ou igual a", -1)
		cbCond.AddItem("Menor ou igual a", -1)
		cbCond.AddItem("Diferente de", -1)
		
		cbCond.ListIndex = 0
		
		lblDiaSemPag.Caption = ""
		lblCdGrps.Caption = ""
		lblArea.Caption = ""
		
		Exit Sub
ErrorHandler:
		oErr.CR_TrataErros(Err.Number, ErrorToString, 0, "Seleção Coletiva")
		VB6Methods.Unload6(Me)
		Exit Sub
	End Sub
	
	Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
		On Error Resume Next
		
		
		MousePointer = VBRUN.MousePointerConstants.vbHourglass
		MousePointer = VBRUN.MousePointerConstants.vbDefault
		
		I_ProcGeracaoAtivo = I_ProcGeracaoAtivo - 1
	End Sub
	
	''' <summary>
	''' Indice is the value cmdPlist_Click stored in PL1.Indice, so each case writes back to the
	''' field that opened the list. Indexes 7 and 9 fill range starts, and 8 and 10 fill range ends.
	''' </summary>
	Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
		Select Case Indice
			Case 0
				txCodGPS.Text = PL1.Retorno1
				lblCdGrps.Caption = PL1.Retorno2
			Case 6
				txTpContr.Text = PL1.Retorno1
			Case 7
				txLotacI.Text = PL1.Retorno1
			Case 8
				txLotacF.Text = PL1.Retorno1
			Case 9
				txCargoI.Text = PL1.Retorno1
			Case 10
				txCargoF.Text = PL1.Retorno1
			Case 11
				txArea.Text = PL1.Retorno1
				lblArea.Caption = PL1.Retorno2
		End Select
		MousePointer = VBRUN.MousePointerConstants.vbDefault
	End Sub
	
	Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
		Call oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
		MousePointer = VBRUN.MousePointerConstants.vbDefault
	End Sub
	
	Private Sub txDtPagto_Change() Handles txDtPagto.Change
		If txDtPagto.Text = "" Then lblDiaSemPag.Caption = ""
	End Sub
	
	Private Sub txDtPagto_KeyDown(ByRef keycode As Short, ByRef Shift As Short) Handles txDtPagto.KeyDown
		Dim lsData As String
		lsData = ""
		' Key code 113 is F2; it opens the calendar seeded with the current date, or with an empty
		' string when the date is invalid. Key 13 (Enter) refreshes the weekday label.
		If keycode = 113 Then
			If Not VB6Methods.IsDate6(txDtPagto.FormattedText) Then
				lsData = ""
			Else
				lsData = txDtPagto.FormattedText
			End If
			txDtPagto.Text = oCalend.CR_GetData(lsData)
		End If
		If keycode = 13 Then
			If VB6Methods.IsDate6(txDtPagto.FormattedText) Then
				' The person code passed here is whatever DT.lCodPess last held; before any
				' programming run, that is its default value.
				lblDiaSemPag.Caption = oModObj.CR_f76GetDiaSemana(P_EmpHorar, txDtPagto.FormattedText, DT.lCodPess)
			End If
		End If
	End Sub
	
	Private Sub txDtPagto_LostFocus() Handles txDtPagto.LostFocus
		If txDtPagto.Text = "" Then txDtPagto.Text = ""
		If VB6Methods.IsDate6(txDtPagto.FormattedText) Then
			lblDiaSemPag.Caption = oModObj.CR_f76GetDiaSemana(P_EmpHorar, txDtPagto.FormattedText, DT.lCodPess)
			
		End If
	End Sub
	
	Private Sub txDtPagto_GotFocus() Handles txDtPagto.GotFocus
		' The mask is applied on focus, so both typed and calendar dates follow the dd/mm/yyyy
		' layout that FormattedText is checked against.
		txDtPagto.Mask = "##/##/####"
	End Sub
End Class
