' Maintains tables of value bands, each identified by company, table code and validity start date,
' through the business object held in oTbFx. Searching or picking a table loads its bands into the
' tree through lsCriaSet, and clicking a band node loads its values into the edit fields through
' sMostraTela. The flags lfLoading, lfTbVz and lfModoEdicao together decide whether a text change
' starts an edit, and every path that leaves a table first offers to save a pending edit. Saving
' validates the fields in order, writes the header and then the band, and rebuilds the tree after
' an inclusion.
Option Strict Off
Option Explicit On

Imports ADODB
Imports VBLibrary

Partial Friend Class f76TabFaixas
	Inherits VBLibrary.VB6Form
	
	''' <summary>
	''' Edit state: 0 is read-only, 1 is a new band being included (set by sMostraTela(1)), 2 is an
	''' existing band changed by the user (set by the Change handlers).
	''' </summary>
	Dim lfCancela As Short
	Dim lfModoEdicao As Short
	''' <summary>
	''' True while the band fields have just been cleared, so the Change events fired by the
	''' clearing do not count as user edits.
	''' </summary>
	Dim lfTbVz As Short
	''' <summary>
	''' Set around programmatic writes to the text boxes so their Change handlers ignore them.
	''' </summary>
	Dim lfLoading As Short
	''' <summary>
	''' True once a table has been searched; optModo_Click then clears the frame before the company
	''' is switched.
	''' </summary>
	Dim lfFrameOpen As Short
	Dim fModoAbre As Short
	
	Private lsUsrPrivInd As String = ""
	
	Private oTbFx As New oTabFaixaValor
	''' <summary>
	''' Tree index of the selected band node, or -1 when none is selected; sMostraTela uses it to
	''' reselect the node.
	''' </summary>
	Dim liNoAtual As Short
	''' <summary>
	''' Band number taken from the clicked node's Tag; it picks the record loaded by sMostraTela and
	''' the band removed by delete.
	''' </summary>
	Dim liNroFaixa As Short
	''' <summary>
	''' Set to 1 when a table coded INSS or IRRF is saved or deleted, so closing the form warns
	''' about the fixed items; reset to 0 on load and when the fixed-items screen opens.
	''' </summary>
	Dim iCodTabLegal As String = ""
	
	<System.Diagnostics.DebuggerNonUserCode()> _
	Public Sub New()
		' The control arrays must be built after InitializeComponent, because they wrap controls
		' created there.
		MyBase.New()
		InitializeComponents()
	End Sub
	
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub InitializeComponents()
		MyBase.ObjectIsInitializing = True
		InitializeComponent()
		cmdOper = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdOper_002, cmdOper_001, cmdOper_003, cmdOper_004})
		optModo = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optModo_001, optModo_000})
		MyBase.ObjectIsInitializing = False
	End Sub
	
	Private Sub cmdBusca_Click() Handles cmdBusca.Click
		
		Dim liRetorno As Short
		
		' Offers to save a pending edit first, so the search does not discard it silently.
		Me.WindowState = System.Windows.Forms.FormWindowState.Normal
		If lfModoEdicao Then
			liRetorno = oErr.CR_Msg(1, 36, "Aviso") 'pergunta se deseja salvar alterações
			If liRetorno = vbYes Then 'se yes, salva
				Call cmdOper_Click(4)
			Else 'se não, volta para modo leitura
				Call sMostraTela(4)
			End If
		End If
		
		' Validation stops at the first failing field and leaves the focus there.
		If txCodTab.Text = "" Then
			'mostra mensagem de erro
			oErr.CR_Msg(120, 16, "Crítica")
			txCodTab.SetFocus()
			Exit Sub
		End If
		'verificar validade da data...
		If Not VB6Methods.IsDate6(txeDtIni.Text) Then
			'mostra mensagem de erro
			oErr.CR_Msg(22, 16, "Crítica")
			txeDtIni.SetFocus()
			Exit Sub
		Else
			' The vigency dates are kept in dd/mm/yyyy form in the shared AT_ fields, which
			' lsCriaSet, sMostraTela and the save path read later.
			AT_dDtIniVig = VB6Methods.Format6(txeDtIni.Text, "dd/mm/yyyy", 0, 0)
		End If
		
		If Not VB6Methods.IsDate6(txedtFim.Text) Then
			'mostra mensagem de erro
			oErr.CR_Msg(22, 16, "Crítica")
			txedtFim.SetFocus()
			Exit Sub
		Else
			AT_dDtFimVig = VB6Methods.Format6(txedtFim.Text, "dd/mm/yyyy", 0, 0)
		End If
		
		On Error GoTo Erro_Busca
		
		Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
		
		With F_Main.oREMObj
			.REM_CodEmpTabela = F_sEmpTabela
			' An empty name back from the existence check means no header exists for this code in
			' the selected company.
			F_sNomeTabela = .REM_fExisteTabela(txCodTab.Text)
		End With 
		frFaixas.Enabled = True
		
		If F_sNomeTabela = "" Then
			liRetorno = oErr.CR_Msg(122, 36, "Abertura")
			' A Yes answer builds an empty tree and goes straight into inclusion, so the first
			' band and the header are saved together.
			If liRetorno = vbYes Then 'cria novo conjunto de tabelas históricas
				txDenom.Text = ""
				fModoAbre = 0
				lsCriaSet()
				Call cmdOper_Click(1)
				Call txDenom.SetFocus()
			Else
				txCodTab.SetFocus()
			End If
		Else
			fModoAbre = 1
			' The name comes from the lookup and F_sNomeTabela already holds it, so lfLoading
			' keeps txDenom_Change from copying it back.
			lfLoading = True
			txDenom.Text = F_sNomeTabela
			lfLoading = False
			' lsCriaSet returns False when no band exists for this start date, even though the
			' header exists.
			If Not lsCriaSet() Then
				If MessageBox.Show("Tabela de Faixas inexistente! Deseja criá-la?", "Abertura", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
					Call cmdOper_Click(1)
					Call txNrofx.SetFocus()
				End If
			Else
				' Loads the values of the band that lsCriaSet selected.
				Call sMostraTela(0)
			End If
		End If
		lfFrameOpen = True
		
		Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
		Exit Sub
		
Erro_Busca: 
		Call oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Busca Tabela de Faixas")
		Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
		Exit Sub
		
	End Sub
	
	Private Sub cmdExcTab_Click() Handles cmdExcTab.Click
		
		Dim liRetorno As Short
		Dim lfErro As Short
		
		' Deleting a whole table needs the delete privilege; without it the click does nothing.
		If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crCadExcluir, 0) Then Exit Sub
		
		Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
		On Error GoTo Erro_ExcTab
		
		liRetorno = oErr.CR_Msg(12, 292, "Exclusão")
		If liRetorno = 6 Then
			' Shown modally, so F_fExclTab already holds the choice made in the exclusion form
			' when this returns; 0 means it was cancelled.
			f76TabFaixaExclusao.Show(1, Nothing)
			VB6Methods.DoEvents6()
			
			' Exibir Formulário de Exclusão
			If F_fExclTab = 0 Then
				Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
				Exit Sub
			End If
			
			With oTbFx
				
				.CodEmpresa = F_sEmpTabela
				.CodTabela = F_sCodTab
				'26/09/2010
				If UCase(F_sCodTab) = "INSS" Or UCase(F_sCodTab) = "IRRF" Then
					iCodTabLegal = 1
				End If
				.DtInicVigencia = txeDtIni.Text
				' The exclusion form's choice is passed straight through as the delete mode.
				.ExcluiTabela((F_fExclTab))
				
				If .Retorno = 0 Then
					Call oAudit.CR_Registra("Tabela de Faixa de Valores/Exclui Tabela/Tabela: " & F_sCodTab)
					Call sMostraTela(2)
					txDenom.Text = ""
				End If
			End With 
		End If
		
		Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
		Exit Sub
		
Erro_ExcTab: 
		
		lfErro = Err.Number
		Call oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Exclusão da Tabela")
		' Resume Next carries on after the failing statement, so the mouse pointer is still reset
		' at the end.
		Resume Next
	End Sub
	
	Private Sub sImprime()
		' Without the print privilege the print form is not opened.
		If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crCadImprimir, 0) Then Exit Sub 'sem privilégio de impressão
		
		
		'Carregar o formulário de seleção de relatórios
		Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
		
		' Opened modeless, so this form stays usable while the report is chosen.
		f76TabFaixaImprime.Show(0, Nothing)
		VB6Methods.DoEvents6()
		Me.Refresh()
		
		Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
	End Sub
	
	Private Sub cmdOper_Click(ByRef Index As Short)
		On Error GoTo Erro_Rotina
		
		Dim liReturn As Short
		Dim liRetorno As Short
		
		' Index 0 exits, 1 starts an inclusion, 2 deletes the selected band, 3 cancels the edit
		' and 4 saves.
		Select Case Index
			
			Case 0 'saida
				VB6Methods.Unload6(Me)
				
			Case 1 'inclui tabela, mantem foco no primeiro controle
				If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crCadIncluir, 0) Then Exit Sub 'sem privilégio de inclusão
				Call sMostraTela(1)
				
			Case 2 'exclui registro
				If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crCadExcluir, 0) Then Exit Sub 'sem privilégio de exclusão
				liRetorno = oErr.CR_Msg(12, 292, "Exclusão")
				If liRetorno = 6 Then
					Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
					
					With oTbFx
						.CodEmpresa = F_sEmpTabela
						.CodTabela = F_sCodTab
						'26/09/2010
						If UCase(F_sCodTab) = "INSS" Or UCase(F_sCodTab) = "IRRF" Then
							iCodTabLegal = 1
						End If
						.DtInicVigencia = AT_dDtIniVig
						' Deletes only the band whose node was last clicked.
						.NroFaixa = liNroFaixa
						.ExcluiFaixa()
						
						If .Retorno = 0 Then
							Call oAudit.CR_Registra("Tabela de Valores/Exclui/Faixa: " & F_sCodTab & "-" & CStr(liNroFaixa))
							' The tree is rebuilt at once, so the deleted band's node disappears.
							liReturn = lsCriaSet()
							' A table left with no bands is removed as well, so no header stays
							' behind with nothing under it.
							If Not .SeTabelaTemFaixas Then
								.ExcluiTabela(0)
							End If
						End If
					End With 
					Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
				End If
				' Stays disabled until another band node is clicked.
				cmdOper(2).Enabled = False
				
			Case 3 'Cancel
				Call sMostraTela(4)
				
			Case 4 'salva
				' Without the include privilege, saving only leaves edit mode and discards the
				' change.
				If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crCadIncluir, 0) Then 'somente confirma
					Call sMostraTela(4)
					Exit Sub
				End If
				
				If lfModoEdicao = 0 Then Exit Sub
				
				'25/02/2010
				'---------------------------------------------------------------
				'Verifica se existe conteudo para a ds. tabela no campo Denominação
				If Trim(F_sNomeTabela) = "" Then
					liReturn = oErr.CR_Msg(120, 16, "Crítica")
					Call txDenom.SetFocus()
					Exit Sub
				End If
				
				' The band number is required only on inclusion; in edit mode the field is
				' disabled and holds the loaded number.
				If lfModoEdicao = 1 And Trim(txNrofx.Text) = "" Then 'se inclusão, tem que checar nro
					liReturn = oErr.CR_Msg(124, 16, "Crítica")
					Call txNrofx.SetFocus()
					Exit Sub
				End If
				
				' Tratativa do número da faixa.
				If Not VB6Methods.IsNumeric6(txNrofx.Text) Then
					liReturn = oErr.CR_Msg(168, 16, "Crítica")
					Call txNrofx.SetFocus()
					Exit Sub
				End If
				
				' Tratativa do Limite Superior "0" (Zero)
				If Trim(txlimSup.Text) = "" Or txlimSup.Text = "0" Then
					liReturn = oErr.CR_Msg(125, 16, "Crítica")
					Call txlimSup.SetFocus()
					Exit Sub
				End If
				
				' Tratativa do valor numérico
				If Not VB6Methods.IsNumeric6(txlimSup.Text) Then
					liReturn = oErr.CR_Msg(168, 16, "Crítica")
					Call txlimSup.SetFocus()
					Exit Sub
				End If
				
				' Fix drops the decimals before comparing: "100000000000" exceeds the 11-digit
				' ceiling 99999999999 and is refused, while "99999999999,99" passes.
				If Fix(txlimSup.Text) > 99999999999.0 Then
					liReturn = oErr.CR_Msg(482, 16, "Crítica")
					Call txlimSup.SetFocus()
					Exit Sub
				End If
				
				' Tratativa do Multiplicador como 1 (Default)
				If Trim(txMult.Text) = "" Then
					' Blank multiplier and divisor default to 1, so they leave the value
					' unchanged.
					txMult.Text = VB6Methods.Format6(1, "#,##0.00", 0, 0)
				End If
				
				' Deixa como default o campo variável Divisor como "1"
				If Trim(txDiv.Text) = "" Then
					txDiv.Text = VB6Methods.Format6(1, "#,##0.00", 0, 0)
				End If
				
				' Verificação dos campos numéricos...
				If Not VB6Methods.IsNumeric6(txMult.Text) Then
					liReturn = oErr.CR_Msg(168, 16, "Crítica")
					Call txMult.SetFocus()
					Exit Sub
				End If
				
				If Not VB6Methods.IsNumeric6(txDiv.Text) Then
					liReturn = oErr.CR_Msg(168, 16, "Crítica")
					Call txDiv.SetFocus()
					Exit Sub
				End If
				
				' Unlike multiplier and divisor, the amount to add and the amount to deduct get no
				' default and must already be numeric.
				If Not VB6Methods.IsNumeric6(txAgreg.Text) Then
					liReturn = oErr.CR_Msg(168, 16, "Crítica")
					Call txAgreg.SetFocus()
					Exit Sub
				End If
				
				If Not VB6Methods.IsNumeric6(txDed.Text) Then
					liReturn = oErr.CR_Msg(168, 16, "Crítica")
					Call txDed.SetFocus()
					Exit Sub
				End If
				
				If Trim(txTeto.Text) = "" Then
					' A blank ceiling becomes the largest value the next check accepts.
					txTeto.Text = VB6Methods.Format6(99999999999.99, "#,##0.00", 0, 0)
				End If
				
				' Verificação dos campos numéricos...
				If Not VB6Methods.IsNumeric6(txTeto.Text) Then
					liReturn = oErr.CR_Msg(168, 16, "Crítica")
					Call txTeto.SetFocus()
					Exit Sub
				End If
				
				If Fix(txTeto.Text) > 99999999999.0 Then
					liReturn = oErr.CR_Msg(482, 16, "Crítica")
					Call txTeto.SetFocus()
					Exit Sub
				End If
				
				With oTbFx
					
					.CodEmpresa = F_sEmpTabela
					.CodTabela = F_sCodTab
					'26/09/2010
					If UCase(F_sCodTab) = "INSS" Or UCase(F_sCodTab) = "IRRF" Then
						iCodTabLegal = 1
					End If
					.DtInicVigencia = AT_dDtIniVig
					
					' The band number and upper limit are checked against the other bands of the
					' same table and date. A result of 1 shows message 123, and 2 only moves the
					' focus back to the limit.
					liReturn = .FxForaDeOrdem(txNrofx.Text, txlimSup.Text)
					If liReturn = 1 Then
						liReturn = oErr.CR_Msg(123, 16, "Crítica")
						Call txlimSup.SetFocus()
						Exit Sub
					ElseIf liReturn = 2 Then
						Call txlimSup.SetFocus()
						Exit Sub
					End If
					
					' 02/03/2010
					'--------------------------------
					If Not .SalvaHdrTab(F_sNomeTabela) Then Exit Sub
					'---------------------------------
					Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
					.NroFaixa = Val(txNrofx.Text)
					.DtFimVigencia = AT_dDtFimVig
					.ValorLimiteSup = txlimSup.Text
					.FatorMultiplic = txMult.Text
					.FatorDivisao = txDiv.Text
					.ValorSoma = txAgreg.Text
					.ValorDeduzir = txDed.Text
					
					.NomeFaixa = txNomeFaixa.Text
					.Teto = txTeto.Text
					' The edit mode tells the object whether to insert (1) or update (2).
					.Salva(lfModoEdicao)
					
					' Results above 2 are shown as message codes; 1 and 2 end the save with no
					' message here.
					If .Retorno > 2 Then
						liReturn = oErr.CR_Msg(.Retorno, 16, "Salva")
						Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
						Exit Sub
					ElseIf .Retorno <> 0 Then
						Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
						Exit Sub
					End If
				End With 
				'auditoria
				Call oAudit.CR_Registra("Tabela de Valores/" & If(lfModoEdicao = 1, "Inclui", "Edita") & "/Faixa: " & F_sCodTab & "-" & txNrofx.Text)
				
				' Mode 3 rebuilds the tree only when lfModoEdicao is still 1, so a new band shows
				' up in it.
				fModoAbre = 1
				Call sMostraTela(3)
				
				Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
				
		End Select
		
		Exit Sub
		
Erro_Rotina: 
		' On a save error the edit is cancelled through index 3 and the fields go back to
		' read-only.
		Select Case Index
			Case 2
				liRetorno = oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Exclusão")
				Exit Sub 'vai sair do form
			Case 4
				liRetorno = oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Atualização")
				Call cmdOper_Click(3)
		End Select
		Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
	End Sub
	
	Private Sub cmdPlist_Click() Handles cmdPlist.Click
		Dim lsSql As String = ""
		Dim liRetorno As Short
		
		If lfModoEdicao Then
			liRetorno = oErr.CR_Msg(1, 36, "Aviso") 'pergunta se deseja salvar alterações
			If liRetorno = vbYes Then 'se yes, salva
				Call cmdOper_Click(4)
			Else 'se não, volta para modo leitura
				Call sMostraTela(4)
			End If
		End If
		
		' Ends edit mode and clears the fields before the picklist opens, so its choice starts
		' from a clean form.
		Call sMostraTela(2)
		
		TWTbFx.Nodes.Clear()
		
		Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
		
		' The masks are removed before the date boxes are cleared, so the Text can be set to an
		' empty string.
		F_dPLDataIni = ""
		F_dPLDataFim = ""
		txeDtIni.Mask = ""
		txedtFim.Mask = ""
		txDenom.Text = ""
		txeDtIni.Text = ""
		txedtFim.Text = ""
		txCodTab.Text = ""
		
		With PL1
			.DBClasse = HSIS.BDClasse
			SetaConexao(.DBConexao)
			
			
			.Tipo = CRPLst80.crEnumTipoPickList.crPLTabela
			.Titulo = "Tabela de Faixas de Valores"
			
			' Títulos e conteúdos dos campos...
			.TituloCol1 = "Cód"
			.TituloCol2 = "Descrição"
			.TituloCol3 = "Ini. Vig."
			.TituloCol4 = "Fim Vig."
			' Database class 0 gets the column name in brackets; other classes get it plain.
			If HSIS.BDClasse = 0 Then
				.Campo1 = "DISTINCT [tbfCodTabela]"
			Else
				.Campo1 = "DISTINCT tbfCodTabela"
			End If
			.Campo2 = "tabDenominacao"
			.Campo3 = "tbfDtInicVigencia"
			.Campo4 = "tbfDtFimVigencia"
			
			' Especificação da tabela a ser consultada
			lsSql = "TABELA_HEADER, TABELA_FAIXA "
			
			' Single quotes in the company code are doubled so the value stays one SQL string
			' literal.
			lsSql = lsSql & " WHERE tabCodEmpresa ='" & Replace(F_sEmpTabela, "'", "''") & "'"
			
			lsSql = lsSql & " AND tabCodEmpresa=tbfCodEmpresa"
			lsSql = lsSql & " AND tabCodtabela=tbfCodTabela"
			
			.Sql = lsSql
			.SqlOrdCod = "ORDER BY tbfCodtabela ASC, tbfDtInicVigencia DESC"
			.SqlOrdAlfa = ""
			' A selection in the picklist raises PL1_Change, which fills the fields and runs the
			' search.
			.Ativa()
		End With 
		
	End Sub
	
	Private Sub cmdRubricasFixas_Click() Handles cmdRubricasFixas.Click
		Dim Pos, Pos2 As Short
		Dim strTexto As String = ""
		
		Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
		
		strTexto = oModObj.CR_f76GetDBVersao
		
		' Without "SP" in the version text Versao is 0. Otherwise a ")" must follow later: for
		' example, "...SP23)" gives Pos2 - (Pos + 2) = 2 characters, "23", so Versao is 23.
		Pos = InStr(strTexto, "SP")
		
		Dim Versao As Short = 0
		If Pos > 0 Then
			Pos2 = InStr(Pos, strTexto, ")")
			Versao = CShort(Val(Mid(strTexto, Pos + 2, Pos2 - (Pos + 2))))
		End If
		
		'prepara as variáveis para a leitura das tabelas de faixas
		F_OrigemTabelaFaixas = True
		' Opening the fixed-items screen counts as the check the close warning asks for, so that
		' warning is cleared.
		iCodTabLegal = 0
		
		' The listed custom IDs always get the newer guide; other installations get it only when
		' the database version parsed above is 20 or more.
		Select Case HSIS.CustomID
			Case "DMS0000", "CST0092", "CST0124"
				f77RubricasFixasGuiaNew.Show(0, Nothing)
			Case Else
				If Versao >= 20 Then
					f77RubricasFixasGuiaNew.Show(0, Nothing)
				Else
					f76RubFixGuia.Show(0, Nothing)
				End If
		End Select
		
		VB6Methods.DoEvents6()
		Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
		
	End Sub
	
	Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
		On Error GoTo Erro_Botao
		
		' Only the exit and print keys are handled; other toolbar buttons do nothing here.
		Select Case Button.Key
			Case "SAI" 'saida
				VB6Methods.Unload6(Me)
			Case "IMPRIME"
				Call sImprime()
		End Select
		
		Exit Sub
		
Erro_Botao: 
		Call oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
	End Sub
	
	Private Sub Form_Load() Handles MyBase.Load
		
		Call setaHelpContextID(Me)
		' From here on, errors are ignored so the form always finishes loading.
		On Error Resume Next
		
		'Carrega privilégios de usuários
		lsUsrPrivInd = F_Priv.CadTabFaixas
		
		MDILantalia.WindowState = System.Windows.Forms.FormWindowState.Maximized
		
		CRTBAR1.CR_MostraTitulo((HSIS.MostraTituloTBar))
		CRTBAR1.CR_SetBarra("0000001") 'não mostra tag "Exclui"
		
		Me.Top = 45
		Me.Left = 45
		
		With oTbFx
			' The business object gets the shared connection and the database type before any
			' query runs.
			SetaConexao(.BD)
		End With 
		oTbFx.TipoBanco = HSIS.BDClasse
		frFaixas.Enabled = False
		iCodTabLegal = 0
		' The first option starts the form on the tables shared under company "000".
		optModo(0).Value = True
		lfModoEdicao = False
		lfFrameOpen = False
		' No node selected yet, so sMostraTela(2) does not try to reselect one.
		liNoAtual = -1
		Call sMostraTela(2)
	End Sub
	
	Private Sub Form_QueryUnload(ByRef Cancel As Short, ByRef UnloadMode As Short) Handles MyBase.QueryUnload
		
		Dim liReturn As Short
		
		'Se uma edição estiver em curso
		If lfModoEdicao Then
			liReturn = oErr.CR_Msg(1, 36, "Aviso") 'pergunta se deseja salvar alterações
			If liReturn = vbYes Then 'se yes, salva
				Call cmdOper_Click(4)
				' Closing is cancelled after the save, so the user has to close the form again.
				Cancel = -1
			End If
		End If
		
		' The form stays open while the fixed-items screen is open.
		If F_CadTabFaixasAberto Then
			VB6Methods.MsgBox6("Encerre antes a tela do Cadastro de Rubricas Fixas!", MsgBoxStyle.Critical, "Aviso")
			Cancel = -1
		End If
		
		'26/09/2010
		If iCodTabLegal = 1 Then
			
			' Answering Yes keeps the form open so the fixed items linked to the changed legal
			' tables can be reviewed.
			If VB6Methods.MsgBox6("Tabelas legais (INSS e/ou IRRF) sofreram algum tipo de modificação. " & "Verifique a compatibilidade com as Rubricas Fixas abaixo relacionadas! " & "Cancela encerramento para editar Rubricas Fixas?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Aviso") = MsgBoxResult.Yes Then
				Cancel = -1
				Exit Sub
			End If
		End If
	End Sub
	
	Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
		On Error Resume Next
		' The print form may be open without a modal link, so it is unloaded with this one; errors
		' are ignored if it is not loaded.
		VB6Methods.Unload6(f76TabFaixaImprime)
		
		Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
		Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
	End Sub
	
	''' <summary>
	''' Builds the tree for the current company, table and start date: one root plus a child per
	''' band. It returns True only when at least one band exists, and then loads the first band by
	''' simulating a click on its node.
	''' </summary>
	Private Function lsCriaSet() As Boolean
		
		Dim lsNoRoot As String
		Dim lsNoF As String
		Dim llNo1, llNo2 As VBLibrary.VB6Node
		Dim lbRet As Boolean
		Dim loNo As VBLibrary.VB6Node
		
		lsNoRoot = ""
		lsNoF = ""
		
		On Error GoTo Erro_Monta_Set
		
		Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
		
		'monta a estrutura da treeview com os documentos
		With TWTbFx
			.Nodes.Clear()
			.Style = VBLibrary.MSComctlLib.TreeStyleConstants.tvwTreelinesPlusMinusPictureText
			.LabelEdit = VBLibrary.MSComctlLib.LabelEditConstants.tvwManual
			.ImageList = MDILantalia.ImageList1
			.Indentation = 2
			
			lsNoRoot = "Root"
			' The root node has the fixed key "Root", which the band nodes use as their parent.
			llNo1 = TWTbFx.Nodes.Add(Nothing, 2, lsNoRoot, "Tabela: " & F_sCodTab, 0, 0)
			llNo1.Image = 8
			llNo1.Expanded = True
			
		End With 
		
		lbRet = True
		liNoAtual = -1
		With oTbFx
			
			.CodEmpresa = F_sEmpTabela
			.CodTabela = F_sCodTab
			.DtInicVigencia = AT_dDtIniVig
			' TotalSet True asks MontaSet for every band, read one by one with LeProximo until
			' Retorno is no longer 0.
			.TotalSet = True
			.MontaSet()
			
			If .Retorno <> 0 Then
				lbRet = False
			End If
			
			Do While .Retorno = 0
				lsNoF = "R" & CStr(.NroFaixa)
				' Relation 4 adds each band as a child of the root. For bands 1, 2 and 3 the keys
				' are R1, R2 and R3, and each Tag holds the number that NodeClick reads.
				llNo2 = TWTbFx.Nodes.Add(lsNoRoot, 4, lsNoF, "Faixa: " & CStr(.NroFaixa), 0, 0)
				llNo2.Image = 23
				llNo2.Tag = .NroFaixa
				llNo2.Expanded = True
				Call .LeProximo()
			Loop 
			
		End With 
		' lbRet is True only when the first read found a band, so llNo2 is always set here; its
		' first sibling is the first band added.
		If lbRet Then
			liNoAtual = llNo2.FirstSibling.Index
			TWTbFx.SelectedItem = TWTbFx.Nodes.Item(liNoAtual)
			TWTbFx.SetFocus()
			loNo = TWTbFx.Nodes.Item(liNoAtual)
			' Calls the click handler directly, so liNroFaixa and the fields follow the selected
			' node.
			TWTbFx_NodeClick(loNo)
		End If
		
		lsCriaSet = lbRet
		Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
		Exit Function
		
Erro_Monta_Set: 
		Call oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Montagem das Faixas")
		lsCriaSet = False
		
		Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
	End Function
	
	''' <summary>
	''' Clears the header fields as well as the bands and disables the frame, so another company's
	''' tables cannot be edited with stale data.
	''' </summary>
	Private Sub lsEscondeFrame()
		On Error Resume Next
		frFaixas.Enabled = False
		
		TWTbFx.Nodes.Clear()
		liNoAtual = -1
		
		lfLoading = True
		txeDtIni.Mask = ""
		txedtFim.Mask = ""
		txeDtIni.Text = ""
		txedtFim.Text = ""
		txDenom.Text = ""
		txNrofx.Text = ""
		txlimSup.Text = ""
		txMult.Text = 1
		txDiv.Text = 1
		txAgreg.Text = 0
		txDed.Text = 0
		txTeto.Text = ""
		txNomeFaixa.Text = ""
		lfLoading = False
		lfFrameOpen = False
		Call txCodTab.SetFocus()
	End Sub
	
	Private Sub optModo_Click(ByRef Index As Short)
		Dim liRetorno As Short
		
		If lfModoEdicao Then
			liRetorno = oErr.CR_Msg(1, 36, "Aviso") 'pergunta se deseja salvar alterações
			If liRetorno = vbYes Then 'se yes, salva
				Call cmdOper_Click(4)
			Else 'se não, volta para modo leitura
				Call sMostraTela(4)
			End If
		End If
		
		If lfFrameOpen Then
			lsEscondeFrame()
		End If
		
		' Either option ends the same way: F_sEmpTabela is "000" while option 0 is checked, and
		' the logged company's code while option 1 is checked.
		If Index = 0 Then
			If optModo(0).Value Then
				F_sEmpTabela = "000"
			Else
				F_sEmpTabela = HSIS.CodEmpresa
			End If
		Else
			If optModo(1).Value Then
				F_sEmpTabela = HSIS.CodEmpresa
			Else
				F_sEmpTabela = "000"
			End If
		End If
		
	End Sub
	
	''' <summary>
	''' Resets the band fields to their neutral defaults (multiplier and divisor 1, amounts 0)
	''' without marking the form as edited.
	''' </summary>
	Private Sub sLimpaFaixas()
		lfLoading = True
		txNrofx.Text = ""
		txlimSup.Text = ""
		txMult.Text = 1
		txDiv.Text = 1
		txAgreg.Text = 0
		txDed.Text = 0
		txTeto.Text = ""
		txNomeFaixa.Text = ""
		cmdOper(2).Enabled = False
		lfLoading = False
	End Sub
	
	''' <summary>
	''' pOper 1 prepares an inclusion and 2 clears everything; both return early. 4 ends editing, 3
	''' finishes a save, and 0 or any other value just reloads. These last three all reload band
	''' liNroFaixa from the database.
	''' </summary>
	Private Sub sMostraTela(ByRef pOper As Short)
		Dim liRetorno As Short
		
		On Error GoTo Erro_EObtem
		
		Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
		
		Select Case pOper
			Case 1 'modo de edição
				cmdOper(4).Enabled = True
				cmdOper(1).Enabled = True
				cmdOper(3).Enabled = True
				cmdOper(2).Enabled = False
				lfModoEdicao = 1
				'monta a proxima faixa inexistente
				With oTbFx
					
					.CodEmpresa = F_sEmpTabela
					.CodTabela = F_sCodTab
					.DtInicVigencia = AT_dDtIniVig
					' The new band number is suggested by the object from the bands already saved
					' for this table and date.
					txNrofx.Text = .NroProxFaixa()
				End With 
				txlimSup.Text = ""
				txMult.Text = 1
				txDiv.Text = 1
				txAgreg.Text = 0
				txDed.Text = 0
				txTeto.Text = ""
				txNomeFaixa.Text = ""
				txNrofx.Enabled = True
				' Focus goes to the band number, so the user can accept or change the suggestion
				' first.
				txNrofx.SetFocus()
				cmdExcTab.Enabled = False
				Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
				Exit Sub
			Case 2 'limpa campos e caixa de leitura
				lfTbVz = True
				lfLoading = True
				Call sLimpaFaixas()
				TWTbFx.Nodes.Clear()
				cmdOper(4).Enabled = False
				cmdOper(1).Enabled = True
				cmdOper(3).Enabled = False
				cmdOper(2).Enabled = False
				lfModoEdicao = 0
				lfLoading = False
				cmdExcTab.Enabled = False
				Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
				Exit Sub
			Case 4 'Encerra modo de edição
				cmdOper(4).Enabled = False
				cmdOper(1).Enabled = True
				cmdOper(3).Enabled = False
				lfModoEdicao = 0
			Case 3
				lfTbVz = False
				cmdOper(4).Enabled = False
				cmdOper(1).Enabled = True
				cmdOper(3).Enabled = False
				' Checked before lfModoEdicao is reset: only an inclusion adds a node, so only
				' then is the tree rebuilt.
				If lfModoEdicao = 1 Then
					liRetorno = lsCriaSet()
				End If
				lfModoEdicao = 0
		End Select
		lfLoading = True
		With oTbFx
			.CodEmpresa = F_sEmpTabela
			.CodTabela = F_sCodTab
			.DtInicVigencia = AT_dDtIniVig
			.NroFaixa = liNroFaixa
			' TotalSet False reads only the band set in NroFaixa, not the whole set.
			.TotalSet = False
			.MontaSet()
			If .Retorno = 0 Then
				txNrofx.Text = CStr(.NroFaixa)
				txlimSup.Text = VB6Methods.Format6(.ValorLimiteSup, "#,##0.00", 0, 0)
				' Multiplier and divisor show four decimals; the monetary fields show two.
				txMult.Text = VB6Methods.Format6(.FatorMultiplic, "#,##0.0000", 0, 0)
				txDiv.Text = VB6Methods.Format6(.FatorDivisao, "#,##0.0000", 0, 0)
				txAgreg.Text = VB6Methods.Format6(.ValorSoma, "#,##0.00", 0, 0)
				txDed.Text = VB6Methods.Format6(.ValorDeduzir, "#,##0.00", 0, 0)
				txTeto.Text = VB6Methods.Format6(.Teto, "#,##0.00", 0, 0)
				txNomeFaixa.Text = .NomeFaixa
			End If
		End With
		cmdExcTab.Enabled = True
		' The band number cannot be edited outside inclusion, since it identifies the record being
		' updated.
		txNrofx.Enabled = False
		lfLoading = False
		lfTbVz = False
		If liNoAtual <> -1 Then
			TWTbFx.SelectedItem = TWTbFx.Nodes.Item(liNoAtual)
			TWTbFx.SetFocus()
		End If
		frFaixas.Enabled = True
		
		Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
		Exit Sub
		
Erro_EObtem: 
		liRetorno = oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Exibição da Tela")
		' A result of 5 from the error handler retries by resuming after the failing statement;
		' any other result abandons the refresh.
		If liRetorno = 5 Then
			Resume Next
		End If
		Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
	End Sub
	
	Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
		
		' Status is False when the picklist closes without a choice, and then nothing is filled.
		If Status Then
			txCodTab.Text = CStr(PL1.Retorno1)
			txDenom.Text = CStr(PL1.Retorno2)
			txeDtIni.Text = CStr(PL1.Retorno3)
			txedtFim.Text = CStr(PL1.Retorno4)
			Call cmdBusca_Click()
		End If
		Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
	End Sub
	
	Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
		Call oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
		Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
	End Sub
	
	Private Sub TWTbFx_NodeClick(ByVal Node As VBLibrary.VB6Node) Handles TWTbFx.NodeClick
		' The root has no parent; clicking it clears the band fields and leaves no band selected.
		If Node.Parent Is Nothing Then
			Call sLimpaFaixas()
			liNoAtual = -1
			Exit Sub
		Else
			liNoAtual = Node.Index
			liNroFaixa = CShort(Node.Tag)
			Call sMostraTela(0)
			' Deleting a band is possible only once a band node has been clicked.
			cmdOper(2).Enabled = True
		End If
	End Sub
	
	Private Sub txAgreg_Change() Handles txAgreg.Change
		
		' A real keystroke outside loading or clearing moves read mode to edit mode 2 and enables
		' save and cancel. Inclusion (mode 1) is left unchanged so the save still inserts. The
		' other band fields follow the same rule.
		If Not lfLoading Then
			If Not lfTbVz Then
				If lfModoEdicao <> 1 Then
					lfModoEdicao = 2
					cmdOper(4).Enabled = True
					cmdOper(1).Enabled = False
					cmdOper(3).Enabled = True
				End If
			End If
		End If
	End Sub
	
	Private Sub txAgreg_KeyPress(ByRef KeyAscii As Short) Handles txAgreg.KeyPress
		'Troca ponto por vírgula
		If KeyAscii = 46 Then
			KeyAscii = 44
		End If
		'Elimina Enter
		If KeyAscii = 13 Then
			KeyAscii = 0
		End If
	End Sub
	
	Private Sub txCodTab_Change() Handles txCodTab.Change
		Dim liRetorno As Short
		
		' Changing the code abandons the loaded table, so a pending edit is offered for saving
		' first.
		If lfModoEdicao Then
			liRetorno = oErr.CR_Msg(1, 36, "Aviso") 'pergunta se deseja salvar alterações
			If liRetorno = vbYes Then 'se yes, salva
				Call cmdOper_Click(4)
			Else 'se não, volta para modo leitura
				Call sMostraTela(4)
			End If
		End If
		
		If txCodTab.Text = "" Then
			txDenom.Text = ""
			Call sMostraTela(2)
		End If
		' F_sCodTab always follows the typed code; the tree and the business object use it, not
		' the text box.
		F_sCodTab = txCodTab.Text
	End Sub
	
	Private Sub txDed_Change() Handles txDed.Change
		
		If Not lfLoading Then
			If Not lfTbVz Then
				If lfModoEdicao <> 1 Then
					lfModoEdicao = 2
					cmdOper(4).Enabled = True
					cmdOper(1).Enabled = False
					cmdOper(3).Enabled = True
				End If
			End If
		End If
	End Sub
	
	Private Sub txDed_KeyPress(ByRef KeyAscii As Short) Handles txDed.KeyPress
		'Troca ponto por vírgula
		If KeyAscii = 46 Then
			KeyAscii = 44
		End If
		'Elimina Enter
		If KeyAscii = 13 Then
			KeyAscii = 0
		End If
	End Sub
	
	Private Sub txDenom_Change() Handles txDenom.Change
		
		' Only user typing updates the table description; writes made while loading do not.
		If lfLoading = False Then
			F_sNomeTabela = txDenom.Text
		End If
		
	End Sub
	
	Private Sub txDiv_Change() Handles txDiv.Change
		
		If Not lfLoading Then
			If Not lfTbVz Then
				' Same edit-detection rule as the amount to add.
				If lfModoEdicao <> 1 Then
					lfModoEdicao = 2
					cmdOper(4).Enabled = True
					cmdOper(1).Enabled = False
					cmdOper(3).Enabled = True
				End If
			End If
		End If
	End Sub
	
	Private Sub txDiv_KeyPress(ByRef KeyAscii As Short) Handles txDiv.KeyPress
		'Troca ponto por vírgula
		If KeyAscii = 46 Then
			KeyAscii = 44
		End If
		'Elimina Enter
		If KeyAscii = 13 Then
			KeyAscii = 0
		End If
	End Sub
	
	Private Sub txedtFim_GotFocus() Handles txedtFim.GotFocus
		' The date mask applies only while the field has focus.
		Me.txedtFim.Mask = "##\/##\/####"
	End Sub
	
	Private Sub txedtFim_LostFocus() Handles txedtFim.LostFocus
		' With the mask removed, the stored text stays plain, as cmdBusca and PL1_Change expect.
		Me.txedtFim.Mask = ""
	End Sub
	
	Private Sub txeDtIni_GotFocus() Handles txeDtIni.GotFocus
		Me.txeDtIni.Mask = "##\/##\/####"
	End Sub
	
	Private Sub txeDtIni_LostFocus() Handles txeDtIni.LostFocus
		Me.txeDtIni.Mask = ""
	End Sub
	
	Private Sub txlimSup_Change() Handles txlimSup.Change
		
		If Not lfLoading Then
			If Not lfTbVz Then
				' Same edit-detection rule as the amount to add.
				If lfModoEdicao <> 1 Then
					lfModoEdicao = 2
					cmdOper(4).Enabled = True
					cmdOper(1).Enabled = False
					cmdOper(3).Enabled = True
				End If
			End If
		End If
	End Sub
	
	Private Sub txlimSup_KeyPress(ByRef KeyAscii As Short) Handles txlimSup.KeyPress
		'Troca ponto por vírgula
		If KeyAscii = 46 Then
			KeyAscii = 44
		End If
		'Elimina Enter
		If KeyAscii = 13 Then
			KeyAscii = 0
		End If
	End Sub
	
	Private Sub txMult_Change() Handles txMult.Change
		
		If Not lfLoading Then
			If Not lfTbVz Then
				If lfModoEdicao <> 1 Then
					' Same edit-detection rule as the amount to add.
					lfModoEdicao = 2
					cmdOper(4).Enabled = True
					cmdOper(1).Enabled = False
					cmdOper(3).Enabled = True
				End If
			End If
		End If
	End Sub
	
	Private Sub txMult_KeyPress(ByRef KeyAscii As Short) Handles txMult.KeyPress
		'Troca ponto por vírgula
		If KeyAscii = 46 Then
			KeyAscii = 44
		End If
		'Elimina Enter
		If KeyAscii = 13 Then
			KeyAscii = 0
		End If
	End Sub
	
	Private Sub txNomeFaixa_Change() Handles txNomeFaixa.Change
		
		If Not lfLoading Then
			If Not lfTbVz Then
				' Same edit-detection rule as the amount to add, for the band name.
				If lfModoEdicao <> 1 Then
					lfModoEdicao = 2
					cmdOper(4).Enabled = True
					cmdOper(1).Enabled = False
					cmdOper(3).Enabled = True
				End If
			End If
		End If
	End Sub
	
	Private Sub txNrofx_Change() Handles txNrofx.Change
		
		' In practice only reachable during inclusion, when the field is enabled, so mode 1 is
		' kept.
		If Not lfLoading Then
			If Not lfTbVz Then
				If lfModoEdicao <> 1 Then
					lfModoEdicao = 2
					cmdOper(4).Enabled = True
					cmdOper(1).Enabled = False
					cmdOper(3).Enabled = True
				End If
			End If
		End If
	End Sub
	
	Private Sub txTeto_Change() Handles txTeto.Change
		
		If Not lfLoading Then
			If Not lfTbVz Then
				' Same edit-detection rule as the amount to add.
				If lfModoEdicao <> 1 Then
					lfModoEdicao = 2
					cmdOper(4).Enabled = True
					cmdOper(1).Enabled = False
					cmdOper(3).Enabled = True
				End If
			End If
		End If
	End Sub
	
	Private Sub txTeto_KeyPress(ByRef KeyAscii As Short) Handles txTeto.KeyPress
		'Troca ponto por vírgula
		If KeyAscii = 46 Then
			KeyAscii = 44
		End If
		'Elimina Enter
		If KeyAscii = 13 Then
			KeyAscii = 0
		End If
	End Sub
End Class
