' The form builds a list of people and prints a report for the ones the user checks. People reach
' List1 in two ways: from one person returned by the CRMATR1 lookup, or from a collective query on
' MATRICULA_EXTERNA. The collective query is limited by company, by P_dtaNroFilial and
' P_dtaCodAgrupMatr, and by optional admission and notice date ranges. Each list entry keeps its
' person code in ItemData, and sImprime turns the checked codes into a report selection formula.
' The optOpc choice picks the report identifier for the query's indemnity filter, for the picklist
' and for printing, so it should match the report chosen in txNmRel.
Imports VBLibrary
Imports VB = Microsoft.VisualBasic

Friend Class f77ImpAvisoPrevio
	Inherits VBLibrary.VB6Form

	''' <summary>
	''' Recordset for the collective query; it is released before each new query and closed once the
	''' list is filled.
	''' </summary>
	Dim dset As ADODB.Recordset

	Private lsCodAgrupMat As String = ""
	''' <summary>
	''' Report detail code used by sImprime to resolve the report file; it is set by optOpc_Click or
	''' by a picklist choice in PL1_Change.
	''' </summary>
	Private semdCodRelat As String = ""
	Private iCondicao As Short
	Private ArqMsg As Short
	Private FlagErro As Boolean
	Private lNroMatric As Integer
	Private sNomeColab As String = ""
	Private sMens As String = ""

	''' <summary>
	''' Current selection context. The filial and grouping code scope both the SQL in
	''' cmdExecSelec_Click and the formula in sImprime, and they come from the combo clicks or from
	''' a lookup response.
	''' </summary>
	Private P_dtaCodPessoa As Integer
	Private P_dtaNroFilial As Short
	Private P_dtaMatricula As Integer
	Private P_dtaNomePessoa As String = ""
	Private P_dtaCodAgrupMatr As String = ""
	Private P_dtaTipoPessoa As String = ""
	Private P_dtaPesFisJur As Short
	Private P_dtaPesFisCadastro As Short

	''' <summary>
	''' Replaced with a fresh instance on every print, so no formula or file name carries over
	''' between prints.
	''' </summary>
	Private Report1 As New CRRelMgr80.CRGerenciadorRelatorios

	''' <summary>
	''' One-based list of checked person codes filled by sImprime; element 0 is never read.
	''' </summary>
	Private vtCodPessoa() As Integer

	Private lsUsrPrivInd As String = ""

	Private vCargo() As String
	Private vLotacao() As String
	''' <summary>
	''' 1 after a collective query and at load, 2 after a single lookup result.
	''' </summary>
	Private iTipoTransferencia As Short

	Private mPessoaFisica As Boolean
	Private mCadastroNormal As Boolean
	Private mCodPessoa As Integer
	Private mMatricula As Integer
	Private mNomePessoa As String = ""
	Private mCandidato As Short
	Private mTipoPessoa As String = ""
	Private mNroFilial As Short
	Private mCodAgrupMatr As String = ""

	Private oExtensao As New o76EstrutExtCadastro
	Private iNroSeql As Short
	Private iModoEdicao As Short
	Private fLoading As Boolean

	Private iTipoCampo As Short
	Private iDecimais As Short
	Private iTamCampo As Short
	Private iSubTipoCampo As Short
	Private iEnumerado As Short

	Private sString As String = ""
	Private dData As Object
	Private iValorInt As Integer
	Private nValorDbl As Double

	''' <summary>
	''' Unchecks every entry in List1; the list contents and ItemData codes stay as they are.
	''' </summary>
	Private Sub CmdDesmarca_Click(ByRef Index As Short)
		Dim i As Short
		For i = 0 To List1.ListCount - 1
			List1.Selected(i) = False
		Next
	End Sub

	''' <summary>
	''' Checks every entry, so the next print covers the whole list.
	''' </summary>
	Private Sub cmdMarca_Click(ByRef Index As Short)
		Dim i As Short
		For i = 0 To List1.ListCount - 1
			List1.Selected(i) = True
		Next
	End Sub

	Private Sub Form_Load() Handles MyBase.Load
		CR77Lib.setaHelpContextID(Me)
		On Error GoTo Trata_Erro
		Me.Icon = CR77LibView.FMDI.Icon
		Me.Left = 45
		Me.Top = 45
		' Binds the extension object to the current login connection and database class.
		With oExtensao
			CR77LibLogin.SetaConexao(.BD)
			.TipoBanco = CR77LibLogin.HSIS.BDClasse
		End With

		CRTBAR1.CR_SetBarra("0000001")
		iTipoTransferencia = 1
		CR77Lib.oModObj.CR_sCarregaFiliais(cbFilial, 2)
		CR77Lib.oModObj.CR_sCarregaTpPess(cbTpPes, 4)

		' Sets the lookup control to accept every cadastro and person type, return no last
		' situation and allow selection; this must happen before CR_fStartMATRIC.
		With CRLibMatric.MATRIC
			.Cadastro = CRSelMat80.crEnumTipoCadastro.CRI_sTodos
			.Pessoa = CRSelMat80.crEnumTipoPessoa.CRI_sTodos
			.Situacao = CRSelMat80.crEnumUltimaSituacao.crNaoTrazNada
			.PermiteSelecao = True
		End With
		' A failed start jumps past the error message straight to disabling the execute button.
		If Not CRLibMatric.CR_fStartMATRIC(CRMATR1) Then GoTo Desabilita

		optOpc(1).Value = True
		Exit Sub

' Errors are reported first and then fall through to Desabilita, so any load failure also disables
' collective selection.
Trata_Erro:
		oErr.CR_TrataErros(Err.Number, ErrorToString, 0, "Ajuste Data de Admissão")
Desabilita:
		cmdExecSelec.Enabled = False
	End Sub

	''' <summary>
	''' Runs the collective query. Each filled date is checked for validity first, and then each
	''' range must be either fully filled or fully empty. For example, a start admission date with
	''' no end date shows a message and moves focus to the end field.
	''' </summary>
	Private Sub cmdExecSelec_Click() Handles cmdExecSelec.Click
		Dim SqlSelect As String = ""
		On Error GoTo Trata_Erro
		If txeDataAdmissaoIni.Text <> "" Then
			If Not VB6Methods.IsDate6(txeDataAdmissaoIni.FormattedText) Then
				oErr.CR_Msg(22, 64, "Crítica")
				txeDataAdmissaoIni.SetFocus()
				Exit Sub
			End If
		End If
		If txeDataAdmissaoFim.Text <> "" Then
			If Not VB6Methods.IsDate6(txeDataAdmissaoFim.FormattedText) Then
				oErr.CR_Msg(22, 64, "Crítica")
				txeDataAdmissaoFim.SetFocus()
				Exit Sub
			End If
		End If
		If CRLib80.CRBiblioteca.GetTextBoxValue(txeDataAdmissaoIni) <> "" And CRLib80.CRBiblioteca.GetTextBoxValue(txeDataAdmissaoFim) = "" Then
			oErr.CR_Msg(22, 16, "Crítica")
			txeDataAdmissaoFim.SetFocus()
			Exit Sub
		End If
		If CRLib80.CRBiblioteca.GetTextBoxValue(txeDataAdmissaoIni) = "" And CRLib80.CRBiblioteca.GetTextBoxValue(txeDataAdmissaoFim) <> "" Then
			oErr.CR_Msg(22, 16, "Crítica")
			txeDataAdmissaoIni.SetFocus()
			Exit Sub
		End If

		If txeDataAvisoIni.Text <> "" Then
			If Not VB6Methods.IsDate6(txeDataAvisoIni.FormattedText) Then
				oErr.CR_Msg(22, 64, "Crítica")
				txeDataAvisoIni.SetFocus()
				Exit Sub
			End If
		End If
		If txeDataAvisoFim.Text <> "" Then
			If Not VB6Methods.IsDate6(txeDataAvisoFim.FormattedText) Then
				oErr.CR_Msg(22, 64, "Crítica")
				txeDataAvisoFim.SetFocus()
				Exit Sub
			End If
		End If
		If CRLib80.CRBiblioteca.GetTextBoxValue(txeDataAvisoIni) <> "" And CRLib80.CRBiblioteca.GetTextBoxValue(txeDataAvisoFim) = "" Then
			oErr.CR_Msg(22, 16, "Crítica")
			txeDataAvisoFim.SetFocus()
			Exit Sub
		End If
		If CRLib80.CRBiblioteca.GetTextBoxValue(txeDataAvisoIni) = "" And CRLib80.CRBiblioteca.GetTextBoxValue(txeDataAvisoFim) <> "" Then
			oErr.CR_Msg(22, 16, "Crítica")
			txeDataAvisoIni.SetFocus()
			Exit Sub
		End If

		' SELECAO_RESCISAO is joined only when a notice date is given; the rscCodPessoa join below
		' uses the same condition, and both must stay in step.
		If txeDataAvisoIni.Text <> "" Or txeDataAvisoFim.Text <> "" Then
			SqlSelect = "SELECT MATRICULA_EXTERNA.*, PESSOA_PESS.pesTipoPessoa FROM MATRICULA_EXTERNA, PESSOA_FUNC, PESSOA_FIS_FUNC, PESSOA_PESS, SELECAO_RESCISAO "
		Else
			SqlSelect = "SELECT MATRICULA_EXTERNA.*, PESSOA_PESS.pesTipoPessoa FROM MATRICULA_EXTERNA, PESSOA_FUNC, PESSOA_FIS_FUNC, PESSOA_PESS "
		End If
		SqlSelect = SqlSelect & " WHERE mtecodPessoa = pfuCodPessoa"
		SqlSelect = SqlSelect & " AND mtecodPessoa = pffCodPessoa"
		SqlSelect = SqlSelect & " AND mtecodPessoa = pesCodPessoa"
		If txeDataAvisoIni.Text <> "" Or txeDataAvisoFim.Text <> "" Then
			SqlSelect = SqlSelect & " AND mtecodPessoa = rscCodPessoa"
		End If
		' Single quotes are doubled so the company code cannot end the SQL literal early.
		SqlSelect = SqlSelect & " AND mteCodEmpresa='" & Replace(CR77LibLogin.HSIS.CodEmpresa, "'", "''") & "'"
		SqlSelect = SqlSelect & " AND mteNroFilial=" & CStr(P_dtaNroFilial)
		SqlSelect = SqlSelect & " AND mteCodAgrupMatr='" & Replace(P_dtaCodAgrupMatr, "'", "''") & "'"
		' The comparisons are strict, so a person admitted exactly on either boundary date is left
		' out.
		If txeDataAdmissaoIni.Text <> "" Then
			SqlSelect = SqlSelect & " AND pfuDtInicioContrato > "
			SqlSelect = SqlSelect & CR77Lib.oLib.CR_FormatData((txeDataAdmissaoIni.FormattedText), CR77LibLogin.HSIS.BDClasse)
		End If
		If txeDataAdmissaoFim.Text <> "" Then
			SqlSelect = SqlSelect & " AND pfuDtInicioContrato < "
			SqlSelect = SqlSelect & CR77Lib.oLib.CR_FormatData((txeDataAdmissaoFim.FormattedText), CR77LibLogin.HSIS.BDClasse)
		End If
		' The indemnity flag is filtered only together with a notice range: optOpc(0) requires 0,
		' and any other option requires 1.
		If txeDataAvisoIni.Text <> "" Or txeDataAvisoFim.Text <> "" Then
			If optOpc(0).Value Then
				SqlSelect = SqlSelect & " AND rscAvisoIndenizado = 0"
			Else
				SqlSelect = SqlSelect & " AND rscAvisoIndenizado = 1"
			End If
		End If
		If txeDataAvisoIni.Text <> "" Then
			' The start bound is tested against the notice start column, while the end bound below
			' is tested against the notice end column.
			SqlSelect = SqlSelect & " AND (rscInicAvisoPrevio  Is Not Null And rscInicAvisoPrevio > "
			SqlSelect = SqlSelect & CR77Lib.oLib.CR_FormatData((txeDataAvisoIni.FormattedText), CR77LibLogin.HSIS.BDClasse) & ")"
		End If
		If txeDataAvisoFim.Text <> "" Then
			SqlSelect = SqlSelect & " AND (rscInicAvisoPrevio Is Not Null And rscFimAvisoPrevio < "
			SqlSelect = SqlSelect & CR77Lib.oLib.CR_FormatData((txeDataAvisoFim.FormattedText), CR77LibLogin.HSIS.BDClasse) & ")"
		End If
		' Leaves out candidate registrations; sImprime applies the same condition to the report.
		SqlSelect = SqlSelect & " AND mteCandidato=0"

		CR77Lib.CR_ReleaseObject(dset)
		dset = CR77LibLogin.HSIS.BDConexao.Execute(SqlSelect, , 0)

		' An empty result shows a message and also clears any list left from an earlier run.
		If dset.EOF Then
			oErr.CR_Msg(289, 16, "Crítica")
			List1.Clear()
			dset.Close()
			Exit Sub
		End If

		List1.Clear()

		' Trimmed mteUltSituacao codes 3 through 11 get their own labels; any other value,
		' including blank, is shown as "(Ativo)". ItemData keeps the person code that sImprime
		' reads back, and each entry starts unchecked.
		Do While Not dset.EOF
			Select Case Trim(dset.Fields("mteUltSituacao").Value)
				Case "3"
					List1.AddItem(dset.Fields("mteNroMatrExterno").Value & " - " & dset.Fields("mteNomeExtenso").Value & " - " & dset.Fields("pesTipoPessoa").Value & "  -  (Desligado)", -1)
				Case "4"
					List1.AddItem(dset.Fields("mteNroMatrExterno").Value & " - " & dset.Fields("mteNomeExtenso").Value & " - " & dset.Fields("pesTipoPessoa").Value & "  -  (Serv.Militar)", -1)
				Case "5"
					List1.AddItem(dset.Fields("mteNroMatrExterno").Value & " - " & dset.Fields("mteNomeExtenso").Value & " - " & dset.Fields("pesTipoPessoa").Value & "  -  (Aux.Doença)", -1)
				Case "6"
					List1.AddItem(dset.Fields("mteNroMatrExterno").Value & " - " & dset.Fields("mteNomeExtenso").Value & " - " & dset.Fields("pesTipoPessoa").Value & "  -  (Acid.Trabalho)", -1)
				Case "7"
					List1.AddItem(dset.Fields("mteNroMatrExterno").Value & " - " & dset.Fields("mteNomeExtenso").Value & " - " & dset.Fields("pesTipoPessoa").Value & "  -  (Aux.Maternidade)", -1)
				Case "8"
					List1.AddItem(dset.Fields("mteNroMatrExterno").Value & " - " & dset.Fields("mteNomeExtenso").Value & " - " & dset.Fields("pesTipoPessoa").Value & "  -  (Lic.s/Lantalia.)", -1)
				Case "9"
					List1.AddItem(dset.Fields("mteNroMatrExterno").Value & " - " & dset.Fields("mteNomeExtenso").Value & " - " & dset.Fields("pesTipoPessoa").Value & "  -  (Lic.c/Lantalia.)", -1)
				Case "10"
					List1.AddItem(dset.Fields("mteNroMatrExterno").Value & " - " & dset.Fields("mteNomeExtenso").Value & " - " & dset.Fields("pesTipoPessoa").Value & "  -  (Atest.Médico Doença)", -1)
				Case "11"
					List1.AddItem(dset.Fields("mteNroMatrExterno").Value & " - " & dset.Fields("mteNomeExtenso").Value & " - " & dset.Fields("pesTipoPessoa").Value & "  -  (Atest.Méd. Ac.Trab.)", -1)
				Case Else
					List1.AddItem(dset.Fields("mteNroMatrExterno").Value & " - " & dset.Fields("mteNomeExtenso").Value & " - " & dset.Fields("pesTipoPessoa").Value & "  -  (Ativo)", -1)
			End Select
			List1.ItemData(List1.NewIndex) = dset.Fields("mteCodPessoa").Value
			List1.Selected(List1.NewIndex) = False

			dset.MoveNext()
		Loop
		dset.Close()
		iTipoTransferencia = 1
		Exit Sub

Trata_Erro:
		oErr.CR_TrataErros(Err.Number, ErrorToString, 0, "Executa Seleção Coletiva")
	End Sub

	''' <summary>
	''' Clears the date filters, the report name, the list and the lookup control; the combos and
	''' option buttons keep their values.
	''' </summary>
	Private Sub cmdInicialFiltros_Click() Handles cmdInicialFiltros.Click
		txeDataAdmissaoIni.Text = ""
		txeDataAdmissaoFim.Text = ""
		txeDataAvisoIni.Text = ""
		txeDataAvisoFim.Text = ""
		Me.txNmRel.Text = ""

		List1.Clear()
		CRMATR1.CR_Reset()
	End Sub

	''' <summary>
	''' Receives the lookup result. On success it copies the outputs into the P_dta and m fields and
	''' replaces the list with that single person, already checked, so it can be printed at once.
	''' </summary>
	Private Sub CRMATR1_Resposta(ByVal Status As Boolean) Handles CRMATR1.Resposta
		Dim i As Short
		' Lets pending UI messages run before the lookup outputs are read.
		VB6Methods.DoEvents6()
		If Status Then
			P_dtaCodPessoa = CRMATR1.CR_oCodPessoa
			mCodPessoa = P_dtaCodPessoa
			P_dtaMatricula = CRMATR1.CR_oMatricula
			mMatricula = P_dtaMatricula
			P_dtaNomePessoa = CRMATR1.CR_oNomePessoa
			mNomePessoa = P_dtaNomePessoa
			P_dtaNroFilial = CRMATR1.CR_oNroFilial
			' The loop counts from 1, so i - 1 is the combo index. The combo moves to the entry
			' whose ItemData matches the returned filial; with no match, its index is left
			' unchanged.
			For i = 1 To cbFilial.ListCount
				If P_dtaNroFilial = cbFilial.ItemData(i - 1) Then
					cbFilial.ListIndex = i - 1
				End If
			Next
			P_dtaCodAgrupMatr = CRMATR1.CR_oCodAgrupMatr
			P_dtaTipoPessoa = CRMATR1.CR_oTpPessoaCodigo
			P_dtaPesFisJur = CRMATR1.CR_oTpPessoaFisica
			P_dtaPesFisCadastro = CRMATR1.CR_oTpPessoaCadastro
			' Type value 2 forces the cadastro value to 2 as well.
			If P_dtaPesFisJur = 2 Then P_dtaPesFisCadastro = 2
			List1.Clear()
			Select Case Trim(CRMATR1.CR_oUltimaSituacao)
				Case "3"
					List1.AddItem(P_dtaMatricula & " - " & P_dtaNomePessoa & " - " & P_dtaTipoPessoa & "  -  (Desligado)", -1)
				Case "4"
					List1.AddItem(P_dtaMatricula & " - " & P_dtaNomePessoa & " - " & P_dtaTipoPessoa & "  -  (Serv.Militar)", -1)
				Case "5"
					List1.AddItem(P_dtaMatricula & " - " & P_dtaNomePessoa & " - " & P_dtaTipoPessoa & "  -  (Aux.Doença)", -1)
				Case "6"
					List1.AddItem(P_dtaMatricula & " - " & P_dtaNomePessoa & " - " & P_dtaTipoPessoa & "  -  (Acid.Trabalho)", -1)
				Case "7"
					List1.AddItem(P_dtaMatricula & " - " & P_dtaNomePessoa & " - " & P_dtaTipoPessoa & "  -  (Aux.Maternidade)", -1)
				Case "8"
					List1.AddItem(P_dtaMatricula & " - " & P_dtaNomePessoa & " - " & P_dtaTipoPessoa & "  -  (Lic.s/Lantalia.)", -1)
				Case "9"
					List1.AddItem(P_dtaMatricula & " - " & P_dtaNomePessoa & " - " & P_dtaTipoPessoa & "  -  (Lic.c/Lantalia.)", -1)
				Case "10"
					List1.AddItem(P_dtaMatricula & " - " & P_dtaNomePessoa & " - " & P_dtaTipoPessoa & "  -  (Atest.Médico Doença)", -1)
				Case "11"
					List1.AddItem(P_dtaMatricula & " - " & P_dtaNomePessoa & " - " & P_dtaTipoPessoa & "  -  (Atest.Méd. Ac.Trab.)", -1)
				Case Else
					List1.AddItem(P_dtaMatricula & " - " & P_dtaNomePessoa & " - " & P_dtaTipoPessoa & "  -  (Ativo)", -1)
			End Select
			List1.ItemData(List1.NewIndex) = P_dtaCodPessoa
			List1.Selected(List1.NewIndex) = True
			iTipoTransferencia = 2
		Else
			' A failed lookup empties the list and marks the person code and matriculation as -1.
			List1.Clear()
			P_dtaCodPessoa = -1
			P_dtaMatricula = -1
		End If
	End Sub

	''' <summary>
	''' Dispatches toolbar keys. IMPRIME needs the print privilege and returns silently without it,
	''' and SAI unloads the form. Errors show a message and resume at Fim, which restores the
	''' cursor.
	''' </summary>
	Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado

		On Error GoTo Trata_Erro

		Select Case Button.Key
			Case "IMPRIME"
				If Not CR77Lib.CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrint, 0) Then Exit Sub
				sImprime()
				VB6Methods.DoEvents6()
				Me.Refresh()
			Case "SAI"
				VB6Methods.Unload6(Me)
				Exit Sub
		End Select

Fim:
		MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
		Exit Sub

Trata_Erro:
		oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
		Resume Fim
	End Sub

	''' <summary>
	''' Prints the report for the checked entries. A report name is required, and without one focus
	''' moves to the picklist button. The checked ItemData codes are collected into vtCodPessoa
	''' starting at index 1, with Num counting them.
	''' </summary>
	Private Sub sImprime()

		On Error GoTo Trata_Erro

		Dim i As Short
		Dim sNomeRel As String = ""
		Dim sSelectionFormula As String = ""
		Dim Num As Short

		If txNmRel.Text = "" Then
			oErr.CR_Msg(24, 64, "Crítica")
			cmdPLst(0).SetFocus()
			Exit Sub
		End If

		Report1 = New CRRelMgr80.CRGerenciadorRelatorios
		CR77LibRelats.CR_s77SetRPreviewDim(Report1, Me.Caption)

		If List1.SelCount = 0 Then
			VB6Methods.MsgBox6("Selecione pelo menos um colaborador!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Crítica")
			Exit Sub
		Else
			ReDim Preserve vtCodPessoa(0)
			Num = 0
			For i = 0 To List1.ListCount - 1
				If List1.Selected(i) Then
					Num = Num + 1
					ReDim Preserve vtCodPessoa(Num)
					vtCodPessoa(Num) = List1.ItemData(i)
				End If
			Next
		End If

		MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

		Report1.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)

		sSelectionFormula = sSelectionFormula & "{MATRICULA_EXTERNA.mteCodEmpresa} = '" & CR77LibLogin.HSIS.CodEmpresa & "'"
		sSelectionFormula = sSelectionFormula & " and {MATRICULA_EXTERNA.mteNroFilial} = " & CStr(P_dtaNroFilial)
		sSelectionFormula = sSelectionFormula & " and {MATRICULA_EXTERNA.mteCodAgrupMatr} = '" & P_dtaCodAgrupMatr & "'"

		' For example, if entries 0 and 2 are checked with codes 15 and 40, Num is 2 and the
		' formula gains " and {...mteCodPessoa} IN [15,40]".
		For i = 1 To Num
			If i = 1 Then
				sSelectionFormula = sSelectionFormula & " and {MATRICULA_EXTERNA.mteCodPessoa} IN [" & CStr(vtCodPessoa(i))
			Else
				sSelectionFormula = sSelectionFormula & "," & CStr(vtCodPessoa(i))
			End If
		Next
		' After the loop i equals Num + 1, so the closing bracket is appended.
		If i > 0 Then sSelectionFormula = sSelectionFormula & "]"

		sSelectionFormula = sSelectionFormula & " and {MATRICULA_EXTERNA.mteCandidato} = 0"

		Report1.SelectionFormula = sSelectionFormula

		' The report identifier follows the option button, and semdCodRelat picks the specific
		' model within it.
		If optOpc(0).Value Then
			sNomeRel = CR77Lib.oModObj.CR_f76GetNomeExtRel("AVPREVTR", semdCodRelat)
		Else
			sNomeRel = CR77Lib.oModObj.CR_f76GetNomeExtRel("AVPREVIN", semdCodRelat)
		End If

		Report1.ReportFileName = sNomeRel

		' Action(1) returning False shows the report manager's own error code and message.
		If Not Report1.Action(1) Then
			oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
		End If

		MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
		Exit Sub

' Errors here only restore the cursor; no message is shown.
Trata_Erro:
		MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
	End Sub

	''' <summary>
	''' Keeps the filial used by the query and the formula in step with the combo.
	''' </summary>
	Private Sub cbFilial_Click() Handles cbFilial.Click
		P_dtaNroFilial = cbFilial.ItemData(cbFilial.ListIndex)
	End Sub

	''' <summary>
	''' Takes the text before the first hyphen as the person type code, so "ABC-Name" gives "ABC".
	''' It then fetches the matriculation grouping and the cadastro value for that type.
	''' </summary>
	Private Sub cbTpPes_Click() Handles cbTpPes.Click
		Dim TipoPessoa As String = cbTpPes.Text
		Dim i As Short = InStr(TipoPessoa, "-")
		TipoPessoa = VB.Left(TipoPessoa, i - 1)
		P_dtaTipoPessoa = TipoPessoa
		i = CR77Lib.oFAD.CR_fGetAgrupMatricula(P_dtaTipoPessoa, P_dtaCodAgrupMatr)
		P_dtaPesFisCadastro = CR77Lib.oModObj.CR_fGetCadNorRed(P_dtaTipoPessoa)
	End Sub

	''' <summary>
	''' Opens a picklist of RELDOC_DETAL report models for the identifier matching the current
	''' option, on the login connection. Only Index 0 is configured. The hourglass set here is reset
	''' in PL1_Change or PL1_TrapError.
	''' </summary>
	Private Sub cmdPLst_Click(ByRef Index As Short)
		MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
		With PL1
			.DBClasse = CR77LibLogin.HSIS.BDClasse
			CR77LibLogin.SetaConexao(.DBConexao)

			.Tipo = CRPLst80.crEnumTipoPickList.PL_PL
			.Indice = Index
			Select Case Index
				Case 0
					.Tipo = CRPLst80.crEnumTipoPickList.PL_PL
					.Titulo = "Modelos de Aviso Prévio"
					.Campo1 = "rldCodDetal"
					.Campo2 = "rldDenominacao"
					If optOpc(0).Value Then
						.Sql = "RELDOC_DETAL WHERE rldCodIdent='AVPREVTR'"
					Else
						.Sql = "RELDOC_DETAL WHERE rldCodIdent='AVPREVIN'"
					End If
					.SqlOrdCod = "ORDER BY rldCodDetal ASC"
					.SqlOrdAlfa = "ORDER BY rldDenominacao ASC"
			End Select
			.Ativa()
		End With
	End Sub

	''' <summary>
	''' Forwards lookup control errors to the shared error display with the reported location and
	''' type.
	''' </summary>
	Private Sub CRMATR1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short) Handles CRMATR1.Erro

		oErr.CR_ExibeErros(CodErro, Descricao, 16, Onde, Tipo)

	End Sub

	''' <summary>
	''' Errors are ignored. It loads the default report code and title for the chosen identifier, so
	''' switching options replaces any model picked earlier.
	''' </summary>
	Private Sub optOpc_Click(ByRef Index As Short)
		On Error Resume Next
		If optOpc(0).Value Then
			semdCodRelat = CR77Lib.oModObj.CR_f77GetCodRel("AVPREVTR")
			Me.txNmRel.Text = CR77Lib.oModObj.CR_fGetTituloRel("AVPREVTR", semdCodRelat)
		Else
			semdCodRelat = CR77Lib.oModObj.CR_f77GetCodRel("AVPREVIN")
			Me.txNmRel.Text = CR77Lib.oModObj.CR_fGetTituloRel("AVPREVIN", semdCodRelat)
		End If
	End Sub

	''' <summary>
	''' For Indice 0 it copies the picked code and title even when Status is False. The cursor is
	''' restored on both paths.
	''' </summary>
	Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
		Select Case Indice
			Case 0
				semdCodRelat = PL1.Retorno1
				Me.txNmRel.Text = PL1.Retorno2
		End Select
		If Not Status Then
			MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
			Exit Sub
		End If
		Select Case Indice
			Case Else
				MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
		End Select

	End Sub

	''' <summary>
	''' Reports picklist failures and restores the cursor that cmdPLst_Click set to hourglass.
	''' </summary>
	Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError

		oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
		MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

	End Sub

	''' <summary>
	''' Only toggles the cursor during unload, with errors ignored.
	''' </summary>
	Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
		On Error Resume Next
		MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

		MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
	End Sub
End Class
