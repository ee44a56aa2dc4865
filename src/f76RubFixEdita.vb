' Maintains one fixed payroll entry: its value, reference, repeat count, end date, priority,
' enabled flag and the criteria it applies to (branch, registration, position, union, department).
' Form_Load reads the shared F_REM record to choose between preparing a blank insert through
' sMostraTela(1) and loading an existing entry through sMostraTela(0), which calls MontaSet and
' then sMostraCriterios. The matrix string F_REM.RF_sMatriz controls which criterion fields are
' open, through sSetCriterios and sLimpaCampo. Change handlers check lfLoading before marking the
' form dirty. Picklists are configured in cmdPlist_Click and their results come back in
' PL1_Change. The toolbar's SALVA key validates, writes through oRubFix.Salva and records an audit
' entry.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VB6 = VBLibrary

Friend Class f76RubFixEdita
	Inherits VB6.VB6Form
	
	''' <summary>
	''' Data object reused for loading, saving and changing priority; its key and criteria
	''' properties are filled again from F_REM before each of those calls.
	''' </summary>
	Dim oRubFix As New o76RubricasFixas
	''' <summary>
	''' Internal person code resolved from the typed registration; the lookups that fill it return a
	''' negative value when the registration is not found.
	''' </summary>
	Dim llCodPessoa As Integer
	''' <summary>
	''' Criterion codes mirrored from the text fields; a blank field is stored as "0".
	''' </summary>
	Dim lsCodSind As String = ""
	Dim lsCodLotac As String = ""
	Dim lsCodCargo As String = ""
	''' <summary>
	''' Registration grouping for the chosen person type, set in cbTpPess_Click and passed to every
	''' registration lookup and to the picklist filter.
	''' </summary>
	Dim lsAgrupMatr As String = ""
	''' <summary>
	''' Nonzero once a branch has been entered; the registration picklist and typed registration
	''' both require this flag and lfTpPess.
	''' </summary>
	Dim lfFilial As Short
	Dim lfTpPess As Short
	''' <summary>
	''' While true, change handlers neither mark the form dirty nor run the registration check; it
	''' is set around every programmatic fill of the fields.
	''' </summary>
	Dim lfLoading As Short
	''' <summary>
	''' 1 means insert and 0 means edit; passed to Salva and used to choose "Inclui" or "Edita" in
	''' the audit text.
	''' </summary>
	Dim lfModoEdicao As Short
	Dim lfSetOpen As Short
	Dim lfGlobal As Short
	''' <summary>
	''' Priority as it was before an in-place change, restored on cancel, on a failed change and on
	''' error.
	''' </summary>
	Dim liPriorAnt As Short
	
	''' <summary>
	''' Ignored while loading; otherwise copies the selected branch number from ItemData into the
	''' branch field and hides the combo again, which picklist index 0 showed.
	''' </summary>
	Private Sub cbFilial_Click() Handles cbFilial.Click
		If lfLoading = 0 Then
			text1(0).Text = CStr(cbFilial.ItemData(cbFilial.ListIndex))
			cbFilial.Visible = False
		End If
	End Sub
	
	''' <summary>
	''' Takes the person-type code from the item text up to the first "-", so "A-xyz" gives "A". It
	''' then fetches that type's registration grouping and clears the registration and name, because
	''' a registration chosen under the previous type may no longer match.
	''' </summary>
	Private Sub cbTpPess_Click() Handles cbTpPess.Click
		
		'Checar o tipo de pessoa conforme escolha de partida/destino por
		'tipo de pessoa
		Dim lsTpPrt As String
		Dim liInstr As Short
		Dim lfAgrupMatr As Short
		
		lsTpPrt = cbTpPess.Text
		liInstr = InStr(lsTpPrt, "-")
		
		F_REM.RF_sTpPessoa = VB.Left(lsTpPrt, liInstr - 1)
		
		lfAgrupMatr = (CR77Lib.oFAD.CR_fGetAgrupMatricula(F_REM.RF_sTpPessoa, F_REM.RF_sCodAgrupMatr) = True)
		lsAgrupMatr = F_REM.RF_sCodAgrupMatr
		
		CR77Lib.PC_sTipoPessoa = F_REM.RF_sTpPessoa
		lfTpPess = True
		
		text1(1).Text = ""
		txNomePes.Caption = ""
		
	End Sub
	
	''' <summary>
	''' Ticking or unticking the enabled box marks the form as changed, except during programmatic
	''' loads.
	''' </summary>
	Private Sub chkHabil_Click() Handles chkHabil.Click
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("20011")
		End If
	End Sub
	
	''' <summary>
	''' Begins an in-place priority change: keeps the current value for restoring and swaps the
	''' button for OK/Cancel.
	''' </summary>
	Private Sub cmdAltPrior_Click() Handles cmdAltPrior.Click
		
		liPriorAnt = VB.Val(txPrior.Text)
		
		txPrior.Enabled = True
		txPrior.SetFocus()
		
		cmdAltPrior.Visible = False
		cmdOKAlt.Visible = True
		cmdCancAlt.Visible = True
		
	End Sub
	
	''' <summary>
	''' Abandons the in-place priority change and puts back the value saved in liPriorAnt.
	''' </summary>
	Private Sub cmdCancAlt_Click() Handles cmdCancAlt.Click
		
		cmdAltPrior.Visible = True
		cmdOKAlt.Visible = False
		cmdCancAlt.Visible = False
		
		txPrior.Enabled = False
		txPrior.Text = liPriorAnt
		
	End Sub
	
	''' <summary>
	''' Saves only the new priority for the current entry inside a database transaction. A
	''' non-numeric value is rejected before anything starts. AlteraPrioridade returning False rolls
	''' back and restores the old value. A runtime error also rolls back, reports and restores. Both
	''' paths end at _Resume, which resets the buttons and cursor.
	''' </summary>
	Private Sub cmdOKAlt_Click() Handles cmdOKAlt.Click
		
		If Not VB6.VB6Methods.IsNumeric6(txPrior.Text) Then
			CR77Lib.oErr.CR_Msg((38), (16), "Crítica")
			txPrior.SetFocus()
			Exit Sub
		End If
		
		On Error GoTo _Err
		
		Me.MousePointer = VB6.VBRUN.MousePointerConstants.vbHourglass
		
		' The transaction opens before the key fields are set, so any failure in AlteraPrioridade
		' or in an error can be rolled back.
		HSIS.BDConexao.BeginTrans()
		
		' Key fields come from F_REM, so they must identify the same entry that sMostraTela
		' loaded.
		With oRubFix
			.CodEmpresa = P_EmpRubrica
			.CodigoRubrica = F_REM.RF_iCodRubrica
			.NroRubSequencial = F_REM.RF_iOrdem
			.DtInicioVigencia = F_REM.RF_dDtIniVig
			.CriCodEmpresa = F_REM.RF_sCodEmp
			.CriNroFilial = F_REM.RF_iNroFilial
			.CriCodPessoa = F_REM.RF_lCodPessoa
			.CriCodCargo = F_REM.RF_sCodCargo
			.CriCodSindicato = F_REM.RF_sCodSindic
			.CriCodLotacao = F_REM.RF_sCodLotacao
			If Not .AlteraPrioridade(CShort(txPrior.Text)) Then
				HSIS.BDConexao.RollbackTrans()
				txPrior.Text = liPriorAnt
			Else
				HSIS.BDConexao.CommitTrans()
			End If
		End With
		
		
_Resume: 
		cmdAltPrior.Visible = True
		cmdOKAlt.Visible = False
		cmdCancAlt.Visible = False
		
		txPrior.Enabled = False
		
		Me.MousePointer = VB6.VBRUN.MousePointerConstants.vbDefault
		
		Exit Sub
_Err: 
		HSIS.BDConexao.RollbackTrans()
		CR77Lib.oErr.CR_TrataErros((Err.Number), ErrorToString(), (0), "Alteração de Prioridade")
		txPrior.Text = liPriorAnt
		Resume _Resume
		
	End Sub
	
	''' <summary>
	''' Configures the shared picklist PL1 for the button at Index and opens it; the chosen row
	''' returns in PL1_Change with the same index. Index 0 only shows the branch combo. Index 1
	''' requires both a branch and a person type. On Error Resume Next means setup failures are
	''' skipped silently.
	''' </summary>
	Private Sub cmdPlist_Click(ByRef Index As Short)
		
		Dim lsfiltro As String
		Dim lfOrdCod As Short
		
		lsfiltro = ""
		
		On Error Resume Next
		
		Me.MousePointer = VB6.VBRUN.MousePointerConstants.vbHourglass
		
		' Zerar a interface do Picklist
		PL1.Tipo = CRPLst80.crEnumTipoPickList.crPickTodos
		
		' Qual botão foi clicado ?
		PL1.Indice = Index
		
		Select Case Index
			
			
			Case 0 ' Empresa
				
				cbFilial.Visible = True
				Me.MousePointer = VB6.VBRUN.MousePointerConstants.vbDefault
				Exit Sub
				
				
			Case 1 ' Matrícula
				
				If lfFilial = 0 Or lfTpPess = 0 Then
					CR77Lib.oErr.CR_Msg((132), (16), "Seleção")
					Me.MousePointer = VB6.VBRUN.MousePointerConstants.vbDefault
					Exit Sub
				End If
				
				PL1.Tipo = CRPLst80.crEnumTipoPickList.crMatric
				PL1.Titulo = "Matrículas"
				' When P_InsNumMatr is 1, "0" is passed in place of the branch number for the
				' starting registration.
				PL1.MatrInicial = CR77Lib.oModObj.CR_fGetMatrInicial(HSIS.CodEmpresa, IIf(P_InsNumMatr = 1, "0", text1(0).Text), text1(0).Text, lsAgrupMatr, (0), True)
				' Doubling single quotes keeps a code such as O'X inside the SQL literal as O''X.
				lsfiltro = "MATRICULA_EXTERNA WHERE mteCodEmpresa = '" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
				' Val and CLng turn the branch text into a number, so only digits reach the
				' filter.
				lsfiltro = lsfiltro & " AND mteNroFilial = " & CStr(CLng(VB.Val(text1(0).Text)))
				lsfiltro = lsfiltro & " AND mteCodAgrupMatr = '" & Replace(lsAgrupMatr, "'", "''") & "' and mteCandidato =0"
				PL1.Sql = lsfiltro
				
			Case 2 ' Cargo
				
				PL1.Titulo = "Cargos"
				PL1.Campo1 = "CodCargo"
				PL1.Campo2 = "Denominacao"
				PL1.Sql = "CES_CARGO WHERE CodEmpresa='" & Replace(P_EmpCargo, "'", "''") & "' AND Habilitado=0"
				' With numeric position codes, the sort casts to a number in each database's
				' syntax; otherwise text order would put "10" before "9". Values of BDClasse not
				' listed fall back to the TO_NUMBER form.
				lfOrdCod = CR77Lib.oModObj.CR_f76CodCargoNumerico
				If lfOrdCod Then
					If HSIS.BDClasse = 0 Then 'access
						PL1.SqlOrdCod = "ORDER BY Val(Codcargo) ASC"
					ElseIf HSIS.BDClasse = 1 Then 'oracle
						PL1.SqlOrdCod = "ORDER BY TO_NUMBER(Codcargo) ASC"
					ElseIf HSIS.BDClasse = 2 Or HSIS.BDClasse = 3 Or HSIS.BDClasse = 4 Then 'sqlserver
						PL1.SqlOrdCod = "ORDER BY Cast(Codcargo as int) ASC"
					Else
						PL1.SqlOrdCod = "ORDER BY TO_NUMBER(Codcargo) ASC"
					End If
				Else
					PL1.SqlOrdCod = "ORDER BY Codcargo ASC"
				End If
				PL1.SqlOrdAlfa = "ORDER BY Denominacao ASC"
				
				
			Case 3 ' Código do Sindicato
				PL1.Titulo = "Sindicatos"
				PL1.Campo1 = "sinCodSindicato"
				PL1.Campo2 = "sinNomeSindicato"
				PL1.Sql = "SINDICATO WHERE (sinHabilitado Is Null or sinHabilitado = 0)"
				PL1.SqlOrdCod = "ORDER BY  sinCodSindicato ASC"
				PL1.SqlOrdAlfa = "ORDER BY sinNomeSindicato ASC"
				
			Case 4 ' Código da Lotação
				
				PL1.Titulo = "Lotações"
				PL1.Campo1 = "lotCodLotacao"
				PL1.Campo2 = "lotDenominacao"
				PL1.Sql = "LOTACAO WHERE lotCodEmpresa='" & Replace(P_EmpLotac, "'", "''") & "' AND lotHabilitado=0"
				PL1.SqlOrdCod = "ORDER BY  lotCodLotacao ASC"
				PL1.SqlOrdAlfa = "ORDER BY lotDenominacao ASC"
				
		End Select
		
		' Reached for indexes 1 to 4; index 0 has already returned.
		PL1.Ativa()
		
	End Sub
	
	''' <summary>
	''' Dispatches on the toolbar key; any runtime error is shown and control resumes at _FimSub so
	''' the cursor is restored.
	''' </summary>
	Private Sub CRTBAR1_Clicado(ByVal Button As VB6.VB6Button) Handles CRTBAR1.Clicado
		
		Dim i As Short
		
		On Error GoTo _Err
		
		Select Case Button.Key
			
			Case "SAI"
				
				VB6.VB6Methods.Unload6(Me)
				Exit Sub
				
			Case "INCLUI"
				
				' Switches to insert mode and opens the data and criteria frames; the separate
				' priority-change button is disabled because priority is typed and saved with the
				' record.
				CRTBAR1.CR_SetBarra("20011")
				lfModoEdicao = 1
				frDados.Enabled = True
				frCrit.Enabled = True
				txPrior.Enabled = True
				cmdAltPrior.Enabled = False
				txNroVzs.SetFocus()
				
			Case "CANCELA"
				
				' A form opened for inserting simply closes; otherwise the stored entry is
				' reloaded through sMostraTela(0), discarding typed values.
				If F_REM.RF_fModoAbre Then
					
					lfModoEdicao = 0
					CRTBAR1.CR_SetBarra("10022")
					VB6.VB6Methods.Unload6(Me)
					Exit Sub
					
				Else
					
					CRTBAR1.CR_SetBarra("20022")
					Call sSetCriterios(F_REM.RF_sMatriz)
					lfModoEdicao = 0
					sMostraTela((0))
					
				End If
				
			Case "SALVA"
				
				'==================
				' V A L I D A C Õ E S
				'==================
				
				' Verificar campos obrigatórios
				
				For i = 0 To 4
					
					If text1(i).Enabled Then
						
						If text1(i).Text = "" Then
							CR77Lib.oErr.CR_Msg((287), (16), "Crítica")
							cmdPlist(i).SetFocus()
							Exit Sub
						End If
						
					End If
					
				Next 
				
				'==================
				' COLETA DADOS
				'==================
				
				If text1(1).Enabled Then
					
					' Converts the registration to a person code and stores it in F_REM, so the
					' criteria given to Salva refer to the person actually typed.
					llCodPessoa = CR77Lib.oModObj.CR_fGetMatrOuPessoa(HSIS.CodEmpresa, IIf(P_InsNumMatr = 1, "0", text1(0).Text), lsAgrupMatr, 0, CLng(text1(1).Text), 1, (2))
					If llCodPessoa < 0 Then
						CR77Lib.oErr.CR_Msg((128), (16), "Matrícula")
						text1(1).SetFocus()
						Exit Sub
					End If
					
					F_REM.RF_lCodPessoa = llCodPessoa
				End If
				
				If Not VB6.VB6Methods.IsNumeric6(txNroVzs.Text) Then
					CR77Lib.oErr.CR_ExibeErros((168), "", (16), "Crítica", 1)
					txNroVzs.SetFocus()
					Exit Sub
				End If
				
				' The processed counter is enabled only when the repeat count is above zero, so
				' periodic entries are saved without an end date; otherwise the end date is
				' optional but must be a valid date.
				If txNroProc.Enabled Then
					' Validar contador processado
					If Not VB6.VB6Methods.IsNumeric6(txNroProc.Text) Then
						CR77Lib.oErr.CR_ExibeErros((168), "", (16), "Crítica", 1)
						txNroProc.SetFocus()
						Exit Sub
					End If
					F_REM.RF_dDtFimVig = ""
				Else
					
					' Validar data
					If CRLib80.CRBiblioteca.GetTextBoxValue(txeDtFimVig) <> "" Then
						If CR77Lib.oLib.CR_fIsDate(txeDtFimVig.FormattedText) = False Then
							CR77Lib.oErr.CR_Msg((22), (16), "Crítica")
							txeDtFimVig.SetFocus()
							Exit Sub
						End If
						F_REM.RF_dDtFimVig = txeDtFimVig.FormattedText
					Else
						F_REM.RF_dDtFimVig = ""
					End If
					
				End If
				
				' Blank reference and value become 0 before the numeric check, so leaving them
				' empty saves zero.
				If Trim(txRef.Text) = "" Then
					txRef.Text = CStr(0)
				End If
				If Trim(txValor.Text) = "" Then
					txValor.Text = CStr(0)
				End If
				
				If Not VB6.VB6Methods.IsNumeric6(txRef.Text) Then
					CR77Lib.oErr.CR_Msg((168), (16), "Crítica")
					txRef.SetFocus()
					Exit Sub
				End If
				
				If Not VB6.VB6Methods.IsNumeric6(txValor.Text) Then
					CR77Lib.oErr.CR_Msg((168), (16), "Crítica")
					txValor.SetFocus()
					Exit Sub
				End If
				
				
				' Priority is checked only when inserting, whether the form was opened for insert
				' or switched by INCLUI.
				If F_REM.RF_fModoAbre = 0 Or lfModoEdicao = 1 Then 'inclusao e edicao
					If Not VB6.VB6Methods.IsNumeric6(txPrior.Text) Then
						CR77Lib.oErr.CR_Msg((38), (16), "Crítica")
						txPrior.SetFocus()
						Exit Sub
					End If
				End If
				
				' The extra dates exist only for these installations and are validated only when
				' filled.
				Select Case HSIS.CustomID
					
					Case "CST0110", "CST0139"
						
						If Trim(CRLib80.CRBiblioteca.GetTextBoxValue(mskDataDesconto)) <> "" And Not VB6.VB6Methods.IsDate6(mskDataDesconto.FormattedText) Then
							CR77Lib.oErr.CR_Msg((22), (16), "Crítica")
							mskDataDesconto.SetFocus()
							Exit Sub
						End If
						
						If Trim(CRLib80.CRBiblioteca.GetTextBoxValue(mskDataPagamento)) <> "" And Not VB6.VB6Methods.IsDate6(mskDataPagamento.FormattedText) Then
							CR77Lib.oErr.CR_Msg((22), (16), "Crítica")
							mskDataPagamento.SetFocus()
							Exit Sub
						End If
						
				End Select
				
				'=================================================
				' S A L V A    R U B R I C A    F I X A
				'=================================================
				
				Me.MousePointer = VB6.VBRUN.MousePointerConstants.vbHourglass
				
				' Filtros criticados através do CR_fSalva
				
				With oRubFix
					
					.CodEmpresa = P_EmpRubrica
					.CodigoRubrica = F_REM.RF_iCodRubrica
					.NroRubSequencial = F_REM.RF_iOrdem
					.DtInicioVigencia = F_REM.RF_dDtIniVig
					.CriCodEmpresa = F_REM.RF_sCodEmp
					.CriNroFilial = F_REM.RF_iNroFilial
					.CriCodPessoa = F_REM.RF_lCodPessoa
					.CriCodCargo = F_REM.RF_sCodCargo
					.CriCodSindicato = F_REM.RF_sCodSindic
					.CriCodLotacao = F_REM.RF_sCodLotacao
					.MatrizAcesso = F_REM.RF_sMatriz
					
					.DtFimVigencia = F_REM.RF_dDtFimVig
					
					' Format6 rounds the text before CDbl: "Fixed" keeps two decimals, so 12.3456
					' becomes 12.35, while rubric 58 keeps four decimals and stays 12.3456.
					If F_REM.RF_iCodRubrica = 58 Then
						.Valor = CDbl(VB6.VB6Methods.Format6(txValor.Text, "#,##0.0000", 0, 0))
					Else
						.Valor = CDbl(VB6.VB6Methods.Format6(txValor.Text, "Fixed", 0, 0))
					End If
					.Referencia = CDbl(VB6.VB6Methods.Format6(txRef.Text, "#,##0.0000", 0, 0))
					
					.Habilitado = CStr(chkHabil.Value)
					
					.NroVezes = txNroVzs.Text
					.ContDesc = txNroProc.Text
					
					.Prioridade = txPrior.Text
					' An invalid or empty date is stored as an empty string, which also applies
					' where these fields are hidden.
					If Not (VB6.VB6Methods.IsDate6(mskDataDesconto.FormattedText)) Then
						.DataDesconto = ""
					Else
						.DataDesconto = mskDataDesconto.FormattedText
					End If
					If Not (VB6.VB6Methods.IsDate6(mskDataPagamento.FormattedText)) Then
						.DataPagamento = ""
					Else
						.DataPagamento = mskDataPagamento.FormattedText
					End If
					
					' The audit entry is written only when Retorno is False after Salva;
					' sMostraTela likewise treats a True Retorno from MontaSet as a reason to
					' stop.
					.Salva(lfModoEdicao)
					If .Retorno = False Then
						
						' For the matrix "110001" the registration number is added to the audit
						' text.
						If F_REM.RF_sMatriz = "110001" Then
							
							' alterar ou incluir rubrica no escopo da matriz, inclusive individual
							CR77Lib.oAudit.CR_Registra("Rubricas Fixas/" & If(lfModoEdicao = 1, "Inclui", "Edita") & "/Cód.:" & F_REM.RF_iCodRubrica & " /Matr.:" & text1(1).Text)
						Else
							
							' alterar ou incluir rubrica no escopo por Particularidades
							CR77Lib.oAudit.CR_Registra("Rubricas Fixas/" & If(lfModoEdicao = 1, "Inclui", "Edita") & "/Cód.:" & F_REM.RF_iCodRubrica)
							
						End If
						
					End If
					
				End With
				
				' After saving, criterion fields return to the matrix state and the criteria frame
				' is locked.
				Call sSetCriterios(F_REM.RF_sMatriz)
				
				Label1.Enabled = False
				txPrior.Enabled = False
				
				' transferir critério em edição - para nyo limpar
				frCrit.Enabled = False
				
				' A form opened for inserting stays open in edit mode with the priority button
				' available; otherwise a simulated Cancel reloads the saved entry through
				' sMostraTela(0).
				If F_REM.RF_fModoAbre Then
					lfModoEdicao = 0
					
					CRTBAR1.CR_SetBarra("10022")
					
					txPrior.Enabled = False
					cmdAltPrior.Enabled = True
				Else
					CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crCancela)
				End If
				
		End Select
		
_FimSub: 
		Me.MousePointer = VB6.VBRUN.MousePointerConstants.vbDefault
		Exit Sub
		
_Err: 
		CR77Lib.oErr.CR_ExibeErros((Err.Number), Err.Description, (16), "Operação", 0)
		Resume _FimSub
		
	End Sub
	
	Private Sub Form_Load() Handles MyBase.Load
		
		CR77Lib.setaHelpContextID(Me)
		CR77LibView.CR_s76CenterForm((Me))
		
		'2615
		CRTBAR1.CR_SetBarra("2002200")
		
		' "Setar Conexao com o Banco de Dados"
		With oRubFix
			' The data object and the picklist both get the login connection and database class;
			' the picklist uses the class when choosing its numeric sort syntax.
			CR77LibLogin.SetaConexao(.BD)
			.TipoBanco = CR77LibLogin.HSIS.BDClasse
		End With
		
		With PL1
			.DBClasse = CR77LibLogin.HSIS.BDClasse
			CR77LibLogin.SetaConexao(.DBConexao)
		End With
		
		'' Modo de Operação
		lblNomeFilial.Caption = ""
		' lfLoading stays true while the combos are filled so their events do nothing. The insert
		' branch clears it at the end, and in the edit branch sMostraTela clears it on exit.
		lfFilial = False
		lfTpPess = False
		lfLoading = True
		
		txNomePes.Caption = ""
		
		CR77Lib.oModObj.CR_sCarregaFiliais(cbFilial, (2))
		CR77Lib.oModObj.CR_sCarregaTpPess(cbTpPess, (2))
		
		llCodPessoa = 0
		
		' "0" is the value used for an empty criterion, matching Text1_Change.
		lsCodSind = "0"
		lsCodLotac = "0"
		lsCodCargo = "0"
		
		'Ajustar a barra de status
		stBar_Control.Width = Me.Width / 15 - 1
		stBar_Panel1.Text = CStr(F_REM.RF_iCodRubrica)
		stBar_Panel2.Text = CStr(F_REM.RF_iOrdem)
		stBar_Panel3.Text = F_REM.RF_sDenomRub
		stBar_Panel4.Text = F_REM.RF_dDtIniVig
		
		' A sixth matrix character of "0" marks the entry as global with company "000"; anything
		' else ties it to the logged-in company.
		If Mid(F_REM.RF_sMatriz, 6, 1) = "0" Then
			lblEscopo.Caption = "Global"
			F_REM.RF_sCodEmp = "000"
		Else
			lblEscopo.Caption = "Local"
			F_REM.RF_sCodEmp = HSIS.CodEmpresa
		End If
		
		' When opening for insert, every criterion in F_REM is zeroed so values from a previously
		' edited entry are not reused.
		If F_REM.RF_fModoAbre Then
			F_REM.RF_iNroFilial = 0
			F_REM.RF_lCodPessoa = 0
			F_REM.RF_sCodCargo = "0"
			F_REM.RF_sCodSindic = "0"
			F_REM.RF_sCodLotacao = "0"
			stBar_Panel5.Text = "Inclusão"
			
			sMostraTela((1))
			
			frCrit.Enabled = True
			lfLoading = False
		Else
			
			lfSetOpen = True 'permitir carga dos sets pelo programa
			
			'Modo de Edição
			stBar_Panel5.Text = "Edição"
			
			' Mostrar tela
			sMostraTela((0))
			
			' transferir critério em edição - para nyo limpar
			frCrit.Enabled = False
			
		End If
		
		' The discount and payment dates are shown only for these two installations; CST0139 also
		' relabels them.
		Select Case HSIS.CustomID
			Case "CST0110"
				lblDataDesconto.Visible = True
				mskDataDesconto.Visible = True
				lblDataPagamento.Visible = True
				mskDataPagamento.Visible = True
			Case "CST0139"
				lblDataDesconto.Visible = True
				mskDataDesconto.Visible = True
				lblDataPagamento.Visible = True
				mskDataPagamento.Visible = True
				lblDataDesconto.Caption = "Data Início Calc."
				lblDataPagamento.Caption = "Data Fim Calc."
		End Select
		
	End Sub
	
	
	''' <summary>
	''' While Save is active (there are unsaved changes), a Yes answer cancels the close and
	''' triggers Save; any other answer lets the form close without saving.
	''' </summary>
	Private Sub Form_QueryUnload(ByRef Cancel As Short, ByRef UnloadMode As Short) Handles MyBase.QueryUnload
		
		If CRTBAR1.CR_BotaoAtivo(CRToolBar80.crEnumTBBotoes.crSalva) = True Then
			If CR77Lib.oErr.CR_Msg(1, 36, "Aviso") = MsgBoxResult.Yes Then
				Cancel = True
				CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crSalva)
			End If
		End If
		
	End Sub
	
	Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
		
		On Error Resume Next
		
		Me.MousePointer = VB6.VBRUN.MousePointerConstants.vbHourglass
		
		Me.MousePointer = VB6.VBRUN.MousePointerConstants.vbDefault
		
	End Sub
	
	
	''' <summary>
	''' Empties each criterion field whose matrix position holds "1"; for "101000" that clears
	''' fields 0 and 2. lfLoading is raised meanwhile so the registration check in Text1_Change
	''' stays quiet.
	''' </summary>
	Private Sub sLimpaCampo(ByVal pMatriz As String)
		
		Dim i As Short
		lfLoading = True
		For i = 0 To 4
			
			If Mid(pMatriz, i + 1, 1) = "1" Then
				text1(i).Text = ""
			End If
			
		Next 
		
		lfLoading = False
		
	End Sub
	
	''' <summary>
	''' Copies criteria from oRubFix into the fields for each matrix position set to 1, so it must
	''' run after MontaSet. Position 6 sets F_REM's company instead of a field. Any error is
	''' reported and the cursor restored.
	''' </summary>
	Private Sub sMostraCriterios()
		
		Dim i As Short
		Dim lsTpPess As String = ""
		Dim lfAgrupMatr As Short
		
		On Error GoTo _Err
		Me.MousePointer = VB6.VBRUN.MousePointerConstants.vbHourglass
		
		lfLoading = True
		txNomePes.Caption = ""
		
		With oRubFix
			
			For i = 0 To 5
				
				' casa a matriz
				If CDbl(VB.Val(Mid(F_REM.RF_sMatriz, i + 1, 1))) = 1 Then
					
					Select Case i
						
						Case 0 'Filial
							
							text1(0).Text = CStr(.CriNroFilial)
							
						Case 1 'Matrícula
							
							llCodPessoa = .CriCodPessoa
							' The registration is rebuilt from the person code: the code gives the
							' person type, the type selects the combo item and gives the grouping,
							' and the code is then converted back to a registration number.
							lsTpPess = CR77Lib.oModObj.CR_fGetTipoPessoa(llCodPessoa)
							cbTpPess.ListIndex = CRObsoletas.CR_fSetTipoPess(lsTpPess, cbTpPess)
							
							lfAgrupMatr = (CR77Lib.oFAD.CR_fGetAgrupMatricula(lsTpPess, F_REM.RF_sCodAgrupMatr) = True)
							text1(1).Text = CR77Lib.oModObj.CR_fGetMatrOuPessoa(HSIS.CodEmpresa, IIf(P_InsNumMatr = 1, "0", text1(0).Text), F_REM.RF_sCodAgrupMatr, (0), llCodPessoa, 2, (1))
							
							' A result of -1 means no registration was found, and the name is left
							' blank.
							If text1(1).Text <> -1 Then
								txNomePes.Caption = CR77Lib.oModObj.CR_fGetNomePessoa(CInt(llCodPessoa))
							Else
								txNomePes.Caption = ""
							End If
							
						Case 2 'Cargo
							
							text1(2).Text = .CriCodCargo
							
						Case 3 'Sindicato
							
							text1(3).Text = .CriCodSindicato
							
						Case 4 'Lotação
							
							text1(4).Text = .CriCodLotacao
							
						Case 5 ' Empresa
							
							F_REM.RF_sCodEmp = .CriCodEmpresa
							
					End Select
					
				End If
				
			Next 
			
		End With
		
		lfLoading = False
		
_FimSub: 
		Me.MousePointer = VB6.VBRUN.MousePointerConstants.vbDefault
		Exit Sub
		
_Err: 
		CR77Lib.oErr.CR_ExibeErros((Err.Number), Err.Description, (16), "Critérios", 0)
		Resume _FimSub
		
	End Sub
	
	''' <summary>
	''' pOper 0 loads the stored entry for editing and pOper 1 clears the fields for inserting. Only
	''' the edit path goes through _FimSub, which resets lfLoading.
	''' </summary>
	Private Sub sMostraTela(ByVal pOper As Short)
		
		On Error GoTo _Err
		
		Me.MousePointer = VB6.VBRUN.MousePointerConstants.vbHourglass
		
		Select Case pOper
			
			Case 0 ' Edição
				
				lfLoading = True
				
				lfModoEdicao = 0
				
				Call sSetCriterios(F_REM.RF_sMatriz)
				
				With oRubFix
					
					.CodEmpresa = P_EmpRubrica
					.CriNroFilial = F_REM.RF_iNroFilial
					.CodigoRubrica = F_REM.RF_iCodRubrica
					.NroRubSequencial = F_REM.RF_iOrdem
					.DtInicioVigencia = F_REM.RF_dDtIniVig
					
					.CriCodEmpresa = F_REM.RF_sCodEmp
					.CriCodPessoa = F_REM.RF_lCodPessoa
					.CriCodCargo = F_REM.RF_sCodCargo
					.CriCodSindicato = F_REM.RF_sCodSindic
					.CriCodLotacao = F_REM.RF_sCodLotacao
					' When MontaSet sets Retorno to True, the jump to _FimSub leaves the fields
					' unfilled.
					.TotalSet = False
					.MontaSet(P_EmpRubrica)
					If .Retorno Then
						GoTo _FimSub
					End If
					
					txNroVzs.Text = .NroVezes
					txNroProc.Text = .ContDesc
					
					txeDtFimVig.Text = .DtFimVigencia
					txRef.Text = VB6.VB6Methods.Format6(.Referencia, "#,##0.0000", 0, 0)
					If F_REM.RF_iCodRubrica = 58 Then
						txValor.Text = VB6.VB6Methods.Format6(.Valor, "#,##0.0000", 0, 0)
					Else
						txValor.Text = VB6.VB6Methods.Format6(.Valor, "#,##0.00", 0, 0)
					End If
					
					' Prefixing "0" turns an empty flag into 0: "" becomes "0", and "1" becomes
					' "01", which is 1.
					chkHabil.Value = CDbl(CStr(0) & .Habilitado)
					mskDataDesconto.Text = .DataDesconto
					mskDataPagamento.Text = .DataPagamento
					
					' This must follow MontaSet, because it reads the criteria from the same
					' object; it also sets lfLoading back to False.
					Call sMostraCriterios()
					
					txPrior.Text = CStr(.Prioridade)
					cmdAltPrior.Enabled = True
					' Mirrors txNroVzs_Change: the processed counter is editable only for a count
					' above zero.
					If VB.Val(txNroVzs.Text) > 0 Then
						txNroProc.Enabled = True
					Else
						txNroProc.Enabled = False
					End If
					frDados.Enabled = True
				End With
				
			Case 1 ' Inclusão
				
				' Aqui preparamos só a interface para incluir.
				
				lfModoEdicao = 1
				txNroVzs.Text = CStr(0)
				txNroProc.Text = CStr(0)
				txNroProc.Enabled = False
				txeDtFimVig.Text = ""
				txRef.Text = CStr(0)
				txValor.Text = CStr(0)
				txNomePes.Caption = ""
				txPrior.Text = CStr(0)
				chkHabil.Value = VB6.VBRUN.CheckBoxConstants.vbChecked
				mskDataDesconto.Text = ""
				mskDataPagamento.Text = ""
				
				' Both branches apply the matrix. Opening for insert unlocks priority, while an
				' insert started from an existing entry clears the criterion fields.
				If F_REM.RF_fModoAbre Then
					Call sSetCriterios(F_REM.RF_sMatriz)
					Label1.Enabled = True
					txPrior.Enabled = True
					
					cmdAltPrior.Enabled = False
				Else
					Call sSetCriterios(F_REM.RF_sMatriz)
					Call sLimpaCampo(F_REM.RF_sMatriz)
				End If
				
				frDados.Enabled = True
				
				Me.MousePointer = VB6.VBRUN.MousePointerConstants.vbDefault
				Exit Sub
				
		End Select
		
_FimSub: 
		lfLoading = False
		
		Me.MousePointer = VB6.VBRUN.MousePointerConstants.vbDefault
		Exit Sub
		
' Reports the error and continues at _FimSub so lfLoading and the cursor are reset.
_Err: 
		CR77Lib.oErr.CR_TrataErros((Err.Number), ErrorToString(), (0), "Exibição da Tela")
		Resume _FimSub
		Resume
	End Sub
	
	''' <summary>
	''' Characters 1 to 5 of the matrix enable or disable picklist button and field i-1; for
	''' "010000" only the registration is open. The sixth character is not used here.
	''' </summary>
	Private Sub sSetCriterios(ByVal pMatriz As String)
		
		Dim i As Short
		
		On Error Resume Next
		
		For i = 1 To 5
			
			If Mid(pMatriz, i, 1) = "1" Then
				cmdPlist(i - 1).Enabled = True
				text1(i - 1).Enabled = True
			Else
				cmdPlist(i - 1).Enabled = False
				text1(i - 1).Enabled = False
			End If
			
		Next 
	End Sub
	
	''' <summary>
	''' Editing either extra date marks the form as changed outside loads.
	''' </summary>
	Private Sub mskDataDesconto_Change() Handles mskDataDesconto.Change
		
		
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("20011")
		End If
	End Sub
	
	Private Sub mskDataPagamento_Change() Handles mskDataPagamento.Change
		
		
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("20011")
		End If
	End Sub
	
	''' <summary>
	''' Status False means the picklist was closed without a choice; for the registration this
	''' clears both the field and the person code. Otherwise Retorno1 fills the field at Indice. For
	''' the registration, Retorno2 supplies the name and the person code is resolved and stored in
	''' F_REM.
	''' </summary>
	Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
		
		If Status = False Then
			' cancelou picklist, limpar
			If Indice = 1 Then
				
				llCodPessoa = 0
				text1(1).Text = ""
			End If
			GoTo _Resume
		End If
		
		' Continuação do ponto de entrada do picklist
		
		Select Case Indice 'nº do campo
			
			Case 1 ' Matrícula
				
				text1(1).Text = CStr(PL1.Retorno1)
				
				txNomePes.Caption = CStr(PL1.Retorno2)
				
				llCodPessoa = CR77Lib.oModObj.CR_fGetMatrOuPessoa(HSIS.CodEmpresa, If(P_InsNumMatr = 1, 0, text1(0).Text), lsAgrupMatr, 0, CLng(text1(1).Text), 1, (2))
				
				F_REM.RF_lCodPessoa = llCodPessoa
				
			Case 2 ' Cargo
				
				text1(2).Text = CStr(PL1.Retorno1)
				
			Case 3 ' Código do Sindicato 
				
				text1(3).Text = CStr(PL1.Retorno1)
				
			Case 4 ' Código da Lotação 
				
				text1(4).Text = CStr(PL1.Retorno1)
				
		End Select
		
_Resume: 
		Me.MousePointer = VB6.VBRUN.MousePointerConstants.vbDefault
		
	End Sub
	
	
	''' <summary>
	''' Picklist errors are reported and the cursor reset, because cmdPlist_Click left it as an
	''' hourglass.
	''' </summary>
	Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
		
		' Tratamento de erro para picklists
		
		CR77Lib.oErr.CR_TrataErros(CodErro, Descricao, (16), "Picklist")
		
		Me.MousePointer = VB6.VBRUN.MousePointerConstants.vbDefault
		
	End Sub
	
	
	''' <summary>
	''' Index 0 records whether a branch is present, stores it in F_REM, shows its name and clears
	''' the registration, since registrations depend on the branch. Index 1 warns when typing
	''' happens before a branch and person type are set. Indexes 2 to 4 store "0" for blank input.
	''' </summary>
	Private Sub Text1_Change(ByRef Index As Short)
		
		Select Case Index
			
			Case 0 'Filial
				
				If text1(0).Text = "" Then
					lfFilial = False
				Else
					lfFilial = True
				End If
				
				F_REM.RF_iNroFilial = VB.Val(text1(0).Text)
				lblNomeFilial.Caption = CR77Lib.oModObj.CR_fGetNomeFilial((F_REM.RF_iNroFilial))
				
				'limpar matricula
				text1(1).Text = ""
				txNomePes.Caption = ""
				
			Case 1 ' Matrícula
				
				If lfLoading = 0 Then
					If lfFilial = 0 Or lfTpPess = 0 Then
						CR77Lib.oErr.CR_Msg((132), (16), "Seleção")
						Exit Sub
					End If
				End If
				
			Case 2 ' Cargo
				
				If Trim(text1(2).Text) = "" Then
					lsCodCargo = "0"
				Else
					lsCodCargo = text1(2).Text
				End If
				
				F_REM.RF_sCodCargo = lsCodCargo
				
			Case 3 ' Sindicato
				
				If Trim(text1(3).Text) = "" Then
					lsCodSind = "0"
				Else
					lsCodSind = text1(3).Text
				End If
				
				F_REM.RF_sCodSindic = lsCodSind
				
			Case 4 ' Lotação
				
				If Trim(text1(4).Text) = "" Then
					lsCodLotac = "0"
				Else
					lsCodLotac = text1(4).Text
				End If
				
				F_REM.RF_sCodLotacao = lsCodLotac
				
		End Select
		
	End Sub
	
	
	''' <summary>
	''' Pressing Enter in the registration field resolves it right away, so the person's name shows
	''' before saving; a negative result warns and keeps focus.
	''' </summary>
	Private Sub text1_KeyPress(ByRef Index As Short, ByRef KeyAscii As Short)
		
		If Index = 1 Then ' Matrícula
			
			If KeyAscii = 13 Then
				
				llCodPessoa = CR77Lib.oModObj.CR_fGetMatrOuPessoa(HSIS.CodEmpresa, IIf(P_InsNumMatr = 1, "0", text1(0).Text), lsAgrupMatr, 0, CLng(text1(1).Text), 1, (2))
				If llCodPessoa < 0 Then
					CR77Lib.oErr.CR_Msg((128), (16), "Matrícula")
					text1(1).SetFocus()
					Exit Sub
				End If
				
				F_REM.RF_lCodPessoa = llCodPessoa
				txNomePes.Caption = CR77Lib.oModObj.CR_fGetNomePessoa(CInt(llCodPessoa))
				
			End If
		End If
	End Sub
	
	
	''' <summary>
	''' A filled end date forces the repeat count to 0 and locks it; txNroVzs_Change does the
	''' reverse, so an entry has either an end date or a count.
	''' </summary>
	Private Sub txeDtFimVig_Change() Handles txeDtFimVig.Change
		
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("20011")
		End If
		
		If CRLib80.CRBiblioteca.GetTextBoxValue(txeDtFimVig) <> "" Then
			txNroVzs.Text = CStr(0)
			txNroVzs.Enabled = False
		Else
			txNroVzs.Enabled = True
		End If
		
	End Sub
	
	Private Sub txNroProc_Change() Handles txNroProc.Change
		
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("20011")
		End If
		
	End Sub
	
	''' <summary>
	''' Enter, comma and period (ASCII 13, 44, 46) are discarded, so only whole numbers can be
	''' typed.
	''' </summary>
	Private Sub txNroProc_KeyPress(ByRef KeyAscii As Short) Handles txNroProc.KeyPress
		If KeyAscii = 13 Then
			KeyAscii = 0
		End If
		If KeyAscii = 44 Then
			KeyAscii = 0
		End If
		If KeyAscii = 46 Then
			KeyAscii = 0
		End If
	End Sub
	
	''' <summary>
	''' A count above zero makes the entry periodic: the end date is cleared and locked and the
	''' processed counter is opened.
	''' </summary>
	Private Sub txNroVzs_Change() Handles txNroVzs.Change
		
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("20011")
		End If
		
		' Fixa Processamento -> periodicas
		If VB.Val(txNroVzs.Text) > 0 Then
			txeDtFimVig.Text = ""
			txeDtFimVig.Enabled = False
			txNroProc.Enabled = True
		Else
			txeDtFimVig.Enabled = True
			txNroProc.Enabled = False
		End If
		
	End Sub
	
	Private Sub txNroVzs_KeyPress(ByRef KeyAscii As Short) Handles txNroVzs.KeyPress
		
		If KeyAscii = 13 Then
			KeyAscii = 0
		End If
		If KeyAscii = 44 Then
			KeyAscii = 0
		End If
		If KeyAscii = 46 Then
			KeyAscii = 0
		End If
		
	End Sub
	
	Private Sub txRef_Change() Handles txRef.Change
		
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("20011")
		End If
		
	End Sub
	
	''' <summary>
	''' Enter is swallowed and a typed period becomes a comma, which is the decimal separator these
	''' fields use.
	''' </summary>
	Private Sub txRef_KeyPress(ByRef KeyAscii As Short) Handles txRef.KeyPress
		If KeyAscii = 13 Then
			KeyAscii = 0
		ElseIf (KeyAscii = 46) Then 
			KeyAscii = 44 ' do ponto para a virgula
		End If
	End Sub
	
	''' <summary>
	''' Leaving the field rewrites it with four decimals, the same format used when loading and
	''' saving.
	''' </summary>
	Private Sub txRef_LostFocus() Handles txRef.LostFocus
		
		txRef.Text = VB6.VB6Methods.Format6(txRef.Text, "#,##0.0000", 0, 0)
		
	End Sub
	
	Private Sub txValor_Change() Handles txValor.Change
		
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("20011")
		End If
		
	End Sub
	
	Private Sub txValor_KeyPress(ByRef KeyAscii As Short) Handles txValor.KeyPress
		If KeyAscii = 13 Then
			KeyAscii = 0
		ElseIf (KeyAscii = 46) Then 
			KeyAscii = 44 ' do ponto para a virgula
		End If
	End Sub
	
	''' <summary>
	''' Rubric 58 keeps four decimals and all others two, matching sMostraTela and SALVA.
	''' </summary>
	Private Sub txValor_LostFocus() Handles txValor.LostFocus
		
		If F_REM.RF_iCodRubrica = 58 Then 'TICKET 355;
			txValor.Text = VB6.VB6Methods.Format6(txValor.Text, "#,##0.0000", 0, 0)
		Else
			txValor.Text = VB6.VB6Methods.Format6(txValor.Text, "#,##0.00", 0, 0)
		End If
		
	End Sub
	
End Class
