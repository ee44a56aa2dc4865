' Form code for exporting the financial record ("Ficha Financeira"): Form_Load fills the selection
' lists, configures the registration selector CRMATR1, the report manager and the toolbar, and
' increments the shared counter CR77Lib.I_ProcGeracaoAtivo, which Form_Unload decrements, so the
' two must stay paired. The "select all" buttons mark every item of their list, and OptMod
' switches which ordering and break options can be used. The picklist PL1 is opened by
' cmdPLst_Click and answers through PL1_Change or PL1_TrapError, which both restore the cursor.
' Clicking the company list sets iSelEmpresa, and the next tab change reloads branches and,
' depending on company settings, posts and lotations. The toolbar's "IMPRIME" key runs the same
' generation as cmdGerar_Click with index 1.
Partial Friend Class f76ExpFichaFinancNew
	Inherits VBLibrary.VB6Form
	'=========================================================================
	' Módulo....: LANTALIA\F76ExpFichaFinancNew
	' Criação...: 23/01/02
	' Função....: Exportar Ficha Financeira (Novo Layout)
	'=========================================================================

	Private Sql As String = ""
	
	Private vtMes() As String = New String(12) {}
	Private NomeFilial As String = ""
	Private CodLotacao As String = ""
	Private NomeLotacao As String = ""
	Private NomeFunc As String = ""
	
	Private Empresa As String = ""
	Private EmpSel As String = ""
	Private Report1 As New CRRelMgr80.CRGerenciadorRelatorios
	
	Public WithEvents CRMATR1 As CRSelMat80.CRMATR
	Public WithEvents cmdGerar_000 As VBLibrary.VB6CommandButton
	Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
	Public WithEvents PL1 As CRPLst80.PL

	<System.Diagnostics.DebuggerNonUserCode()>
	Public Sub New()
		InitializeComponents()
	End Sub

	<System.Diagnostics.DebuggerNonUserCode()>
	Protected Overrides Sub InitializeComponents()
		MyBase.ObjectIsInitializing = True
		InitializeComponent()
		cmdGerar = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdGerar_001, cmdGerar_000})
		cmdPlst = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPlst_000})
		OptMod = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {OptMod_001, OptMod_000})
		MyBase.ObjectIsInitializing = False
	End Sub

	'Descartar substituições de formulário para limpar a lista de componentes.
	<System.Diagnostics.DebuggerNonUserCode()>
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		' The Finally block makes the base Dispose run even if disposing the components throws.
		Try
			If disposing AndAlso components IsNot Nothing Then
				components.Dispose()
			End If
		Finally
			MyBase.Dispose(disposing)
		End Try
	End Sub

	''' <summary>
	''' Sets the hourglass, which PL1_Change or PL1_TrapError resets later. Index is stored in
	''' PL1.Indice so PL1_Change can tell which caller the answer belongs to. Only index 0 sets a
	''' title, fields and source.
	''' </summary>
	Private Sub cmdPLst_Click(ByRef Index As Short)

		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
		Me.PL1.Tipo = CRPLst80.crEnumTipoPickList.crPListGrupoRubricas
		Me.PL1.Indice = Index

		Select Case Index
			Case 0
				Me.PL1.Titulo = "Grupos de Rubricas"
				Me.PL1.Campo1 = "grpCodGrupo"
				Me.PL1.Campo2 = "grpDenominacao"
				Me.PL1.Sql = "GRUPO"
				Me.PL1.SqlOrdCod = "ORDER BY grpCodGrupo ASC"
				Me.PL1.SqlOrdAlfa = "ORDER BY grpDenominacao ASC"
		End Select
		Me.PL1.Ativa()

	End Sub

	Private Sub cmdSelCodRecebTodos_Click() Handles cmdSelCodRecebTodos.Click

		Dim iCont As Short

		' The list is hidden while each item is selected so it is not redrawn item by item, then
		' shown again. On an empty list the loop runs zero times.
		Me.lstCodReceb.Visible = False

		For iCont = 0 To lstCodReceb.ListCount - 1
			lstCodReceb.Selected(iCont) = True
		Next iCont

		lstCodReceb.Visible = True

	End Sub

	Private Sub cmdSelCrgTodos_Click() Handles cmdSelCrgTodos.Click

		Dim iCont As Short

		Me.lstCargo.Visible = False

		For iCont = 0 To lstCargo.ListCount - 1
			lstCargo.Selected(iCont) = True
		Next iCont

		lstCargo.Visible = True

	End Sub

	Private Sub cmdSelEmpTodos_Click() Handles cmdSelEmpTodos.Click
		Dim iCont As Short

		Me.lstEmpresa.Visible = False

		For iCont = 0 To lstEmpresa.ListCount - 1
			lstEmpresa.Selected(iCont) = True
		Next iCont
		Me.lstEmpresa.Visible = True

	End Sub

	Private Sub cmdSelFilTodos_Click() Handles cmdSelFilTodos.Click

		Dim iCont As Short

		Me.lstFilial.Visible = False

		For iCont = 0 To lstFilial.ListCount - 1
			lstFilial.Selected(iCont) = True
		Next iCont

		lstFilial.Visible = True

	End Sub

	Private Sub cmdSelLotacTodos_Click() Handles cmdSelLotacTodos.Click

		Dim iCont As Short

		Me.lstLotac.Visible = False

		For iCont = 0 To lstLotac.ListCount - 1
			lstLotac.Selected(iCont) = True
		Next iCont

		lstLotac.Visible = True

	End Sub

	Private Sub cmdSelMO_Click() Handles cmdSelMO.Click
		Dim iCont As Short

		For iCont = 0 To LstMO.ListCount - 1
			LstMO.Selected(iCont) = True
		Next iCont
	End Sub

	Private Sub CmdSelSit_Click() Handles CmdSelSit.Click
		Dim iCont As Short

		For iCont = 0 To LstSit.ListCount - 1
			LstSit.Selected(iCont) = True
		Next iCont
	End Sub

	Private Sub cmdSelTimeTodos_Click() Handles cmdSelTimeTodos.Click

		Dim iCont As Short

		Me.lstTime.Visible = False

		For iCont = 0 To lstTime.ListCount - 1
			lstTime.Selected(iCont) = True
		Next iCont

		lstTime.Visible = True

	End Sub

	Private Sub cmdSelTodos_Click() Handles CmdSelTodos.Click

		Dim iCont As Short

		For iCont = 0 To lstTpFolha.ListCount - 1
			lstTpFolha.Selected(iCont) = True
		Next iCont

	End Sub

	Private Sub cmdSelTpPess_Click() Handles cmdSelTpPess.Click

		Dim iCont As Short

		For iCont = 0 To lstTpPess.ListCount - 1
			lstTpPess.Selected(iCont) = True
		Next iCont

	End Sub

	''' <summary>
	''' Forwards the selector's error to CR_ExibeErros with this screen's title; the return value is
	''' not used.
	''' </summary>
	Private Sub CRMATR1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short) Handles CRMATR1.Erro
		Dim iRetorno As Short

		iRetorno = CR77Lib.oErr.CR_ExibeErros(CodErro, Descricao, 16, "Seleção de Matrícula", Tipo)
	End Sub

	''' <summary>
	''' DoEvents6 lets pending window messages run first. A successful answer copies the chosen
	''' CR_oCodPessoa into lCodPessoa; otherwise -1 marks that no person is selected.
	''' </summary>
	Private Sub CRMATR1_Resposta(ByVal Status As Boolean) Handles CRMATR1.Resposta
		VBLibrary.VB6Methods.DoEvents6()

		If Status Then
			With CRMATR1
				Me.lCodPessoa = .CR_oCodPessoa
			End With
		Else
			Me.lCodPessoa = -1
		End If
	End Sub

	''' <summary>
	''' With On Error Resume Next, an error while unloading or generating is not raised from this
	''' handler. Keys other than "SAI" and "IMPRIME" do nothing.
	''' </summary>
	Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado

		On Error Resume Next

		Select Case Button.Key
			Case "SAI"

				VBLibrary.VB6Methods.Unload6(Me)

			Case "IMPRIME"
				Call cmdGerar_Click(1)

		End Select

	End Sub

	Private Sub Form_Load() Handles MyBase.Load

		Dim sOpcao As String = ""

		Call CR77Lib.setaHelpContextID(Me)

		Me.Icon = CR77LibView.FMDI.Icon
		Me.Top = 50
		Me.Left = 50

		Me.PL1.DBClasse = CR77LibLogin.HSIS.BDClasse
		Call CR77LibLogin.SetaConexao(Me.PL1.DBConexao)
		Me.CRTBAR1.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)

		' Seleciona os botões ativos
		Me.CRTBAR1.CR_SetBarra("0000001")

		Call sCarregaSituacao(LstSit)
		Call sCarregaMaoObra(LstMO)
		Call sCarregaCodRecebimento(lstCodReceb)
		Call sListaTpPess()
		CR77Lib.oModObj.CR_sCarregaTpFolPerfil(lstTpFolha, F_REM.F_Opcoes.VincEspFolhaUsr)

		Me.lstEmpresa.Clear()
		' Only the companies allowed for the logged user's name, level and company are listed.
		CRObsoletas.CR_sCarregaEmpresasLstBox(Me.lstEmpresa, CR77LibLogin.HSIS.UsrNome, CR77LibLogin.HSIS.UsrNivel, CR77LibLogin.HSIS.CodEmpresa)

		' Branches, lotations and posts load after the companies; SSTab1_Click runs the same
		' routines again when the company selection changes.
		Call sListaFilial()
		Call sListaLotacao()
		Call sListaCargo()

		' MATRIC must be configured before CR_fStartMATRIC starts CRMATR1 with these settings.
		With CRLibMatric.MATRIC
			.Cadastro = CRSelMat80.crEnumTipoCadastro.crCadastroFuncionario
			.Pessoa = CRSelMat80.crEnumTipoPessoa.crTodasPessoas
			.Situacao = CRSelMat80.crEnumUltimaSituacao.crAtivo
			.PermiteSelecao = True
			.TituloQuadro = "Emissão Individual"
		End With

		CRLibMatric.CR_fStartMATRIC(Me.CRMATR1)
		' A new manager replaces the one created by the field initializer before the preview size
		' and title are set on it.
		Me.Report1 = New CRRelMgr80.CRGerenciadorRelatorios
		CR77LibRelats.CR_s77SetRPreviewDim(Me.Report1, "Exportação Ficha Financeira")

		' Controla Processo de Geração Ativo
		CR77Lib.I_ProcGeracaoAtivo = CR77Lib.I_ProcGeracaoAtivo + 1

		' CR_fGetOpcaoModulo fills sOpcao; only "1" after trimming loads the time list, any other
		' value hides tab 8.
		CR77Lib.oFAD.CR_fGetOpcaoModulo(6, 13, sOpcao)
		If Trim(sOpcao) = "1" Then
			Call sCarregaTime(lstTime)
		Else
			Me.SSTab1.TabVisible(8) = False
		End If

	End Sub
	
	Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
		
		' Errors are ignored so the counter decrement cannot stop the unload; Cancel is left
		' unchanged, so the form always closes.
		On Error Resume Next

		' Controla Processo de Geração Ativo
		CR77Lib.I_ProcGeracaoAtivo = CR77Lib.I_ProcGeracaoAtivo - 1
		
	End Sub
	
	''' <summary>
	''' Returns "bank;agency with digit;agency name" for a code, e.g. a row with 001, 1234-5 and
	''' Centro gives "001;1234-5;Centro". No row, or a handled error, gives ";;", so splitting on
	''' ";" still yields three parts. Single quotes in pCodBanco are doubled before going into the
	''' SQL text.
	''' </summary>
	Private Function fGetBancoNroAgNomAg(ByRef pCodBanco As String) As String

		On Error GoTo L1

		Dim sSQL As String
		Dim oDBTemp As ADODB.Recordset
		Dim iRetorno As Short

		sSQL = "SELECT bcoCodBanco, bcoNroAgenciaDigito, bcoNomeAgencia"
		sSQL = sSQL & " FROM "
		sSQL = sSQL & "BANCO_AGENCIA"
		sSQL = sSQL & " WHERE "
		sSQL = sSQL & "bcoCodBancoAgencia = '" & Replace(pCodBanco, "'", "''") & "'"
		oDBTemp = CR77LibLogin.HSIS.BDConexao.Execute(sSQL)

		If Not oDBTemp.EOF Then
			sSQL = "" & oDBTemp.Fields("bcoCodBanco").Value & ";"
			sSQL = sSQL & oDBTemp.Fields("bcoNroAgenciaDigito").Value & ";"
			sSQL = sSQL & oDBTemp.Fields("bcoNomeAgencia").Value
			fGetBancoNroAgNomAg = sSQL
		Else
			fGetBancoNroAgNomAg = ";;"
		End If
		GoTo L0
L1:
		iRetorno = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Func: fGetBancoNroAgNomAg")
		' A handler answer of 5 resumes at the statement after the failing one; any other answer
		' returns ";;" and jumps to the cleanup.
		If iRetorno = 5 Then
			Resume Next
		End If
		fGetBancoNroAgNomAg = ";;"
		Resume L0
L0: 
		' Both the success and the error path end here so the recordset is closed once it was
		' opened.
		If Not oDBTemp Is Nothing Then
			oDBTemp.Close()
		End If
		oDBTemp = Nothing

	End Function

	''' <summary>
	''' Only flags the change; the dependent lists are reloaded on the next tab click.
	''' </summary>
	Private Sub lstEmpresa_Click() Handles lstEmpresa.Click
		Me.iSelEmpresa = 1
	End Sub

	''' <summary>
	''' The mask is applied on focus: four digits, a literal slash, two digits.
	''' </summary>
	Private Sub mskCompet_GotFocus() Handles mskCompet.GotFocus
		Me.mskCompet.Mask = "####\/##"
	End Sub

	Private Sub mskCompetFinal_GotFocus() Handles mskCompetFinal.GotFocus
		Me.mskCompetFinal.Mask = "####\/##"
	End Sub

	''' <summary>
	''' Index 0 enables alphabetical order and the skip-branch and skip-lotation options, checks
	''' alphabetical order, and clears and disables all four break options. Any other index clears
	''' and disables those three options and enables the breaks, with chkQuebraEFL checked as the
	''' default.
	''' </summary>
	Private Sub OptMod_Click(ByRef Index As Short)
		If Index = 0 Then
			Me.chkAlfa.Enabled = True
			Me.chkDesprezaFilial.Enabled = True
			Me.chkDesprezaLotacao.Enabled = True
			Me.chkAlfa.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked

			Me.chkQuebraEFL.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
			Me.chkQuebraEF.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
			Me.chkQuebraE.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
			Me.chkQuebraEFG.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked

			Me.chkQuebraEFL.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
			Me.chkQuebraEF.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
			Me.chkQuebraE.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
			Me.chkQuebraEFG.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked

			Me.chkQuebraEFL.Enabled = False
			Me.chkQuebraEF.Enabled = False
			Me.chkQuebraE.Enabled = False
			Me.chkQuebraEFG.Enabled = False
		Else
			Me.chkAlfa.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
			Me.chkAlfa.Enabled = False
			Me.chkDesprezaFilial.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
			Me.chkDesprezaFilial.Enabled = False
			Me.chkDesprezaLotacao.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
			Me.chkDesprezaLotacao.Enabled = False

			Me.chkQuebraEFL.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked
			Me.chkQuebraEF.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
			Me.chkQuebraE.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
			Me.chkQuebraEFG.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked

			Me.chkQuebraEFL.Enabled = True
			Me.chkQuebraEF.Enabled = True
			Me.chkQuebraE.Enabled = True
			Me.chkQuebraEFG.Enabled = True
		End If
	End Sub

	''' <summary>
	''' For index 0 a confirmed choice stores the group code in vrCodGrupo and shows its
	''' denomination. The cursor is reset whether or not the user confirmed.
	''' </summary>
	Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change

		If Status Then

			Select Case Indice

				Case 0

					vrCodGrupo = PL1.Retorno1
					txDenomGrupo.Text = PL1.Retorno2

			End Select

		End If

		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

	End Sub

	''' <summary>
	''' Resets the cursor so a failed picklist does not leave the hourglass set by cmdPLst_Click.
	''' </summary>
	Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError

		Dim iRetorno As Short
		iRetorno = CR77Lib.oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

	End Sub

	''' <summary>
	''' Posts reload only when P_EmpCargo is not "000", and lotations only when P_EmpLotac is not
	''' "000". Clearing iSelEmpresa stops later tab changes from reloading until the company list is
	''' clicked again.
	''' </summary>
	Private Sub SSTab1_Click(ByRef PreviousTab As Short) Handles SSTab1.Click

		If Me.iSelEmpresa = 1 Then
			Call sListaFilial()

			If CR77Lib.P_EmpCargo <> "000" Then
				Call sListaCargo()
			End If

			If CR77Lib.P_EmpLotac <> "000" Then
				Call sListaLotacao()
			End If

			Me.iSelEmpresa = 0
		End If
	End Sub
End Class
