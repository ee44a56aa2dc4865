' Handles the clicks and toggles of a payroll selection form, and turns the chosen payroll into
' shared calculation parameters. cmdAprop_click and cmdPlist_Click fill or reset the
' appropriated-payroll state (liApropriada, FF_sTpFolApr), which cmdSetaParam_click checks before
' it copies the form into the PC_ globals and calls CR_sSetIniParamCalc. chkComplem_Click sets
' lfCaracFl and either enables the agreement and law tab groups or clears them, depending on the
' payroll's social security type. cmdEncerram_Click checks privileges, possibly under a temporary
' login, toggles PC_fFolhaFechada, and reruns cmdSetaParam_click to refresh the status bar.
' lfLoading stops these handlers from marking the toolbar while the form loads.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VBLibrary
Imports CRCalUnv80
Imports CRLib80
Imports CRPLst80
Imports CRResMgr80
Imports CRAudit80
Imports CRDater80
Imports CRErro80
Imports CRProg80
Imports CRCldar80

Partial Friend Class f76SelFolhaEditaESocial30
	Inherits VB6Form

    ''' <summary>
    ''' The combo, date, text and tab fields below make up the first and second agreement and law
    ''' groups that chkComplem_Click clears and whose tabs it enables or disables.
    ''' </summary>
    Public WithEvents cbTpAcordoConv As VBLibrary.VB6ComboBox
    Public WithEvents txeDtAcordo As VBLibrary.VB6MaskEdBox
    Public WithEvents txeESDtEfAcConv As VBLibrary.VB6MaskEdBox
    Public WithEvents txeEScompAcConv As VBLibrary.VB6MaskEdBox
    Public WithEvents txDescrSitGeradora As VBLibrary.VB6TextBox
    Public WithEvents txESNrLei As VBLibrary.VB6TextBox
    Public WithEvents txeESDtLei As VBLibrary.VB6MaskEdBox
    Public WithEvents txeESDtEfLei As VBLibrary.VB6MaskEdBox
    Public WithEvents SSTab5 As VBLibrary.VB6SSTab
    Public WithEvents txFolConsolidFolCompl1 As VBLibrary.VB6TextBox
    Public WithEvents lblFolConsolidFolCompl1 As VBLibrary.VB6Label
    Public WithEvents cbTpAcordoConv1 As VBLibrary.VB6ComboBox
    Public WithEvents txeDtAcordo1 As VBLibrary.VB6MaskEdBox
    Public WithEvents txeESDtEfAcConv1 As VBLibrary.VB6MaskEdBox
    Public WithEvents txeEScompAcConv1 As VBLibrary.VB6MaskEdBox
    Public WithEvents txDescrSitGeradora1 As VBLibrary.VB6TextBox
    Public WithEvents txESNrLei1 As VBLibrary.VB6TextBox
    Public WithEvents txeESDtLei1 As VBLibrary.VB6MaskEdBox
    Public WithEvents txeESDtEfLei1 As VBLibrary.VB6MaskEdBox
    Public WithEvents SSTab8 As VBLibrary.VB6SSTab
	'-------------------------------------------------------------------------
	Private Sub sCarregaEmpresas()
		Dim I As Short
		Dim J As Short

		' Rebuilds the list from the main window's company combo and leaves out the company the
		' user is logged into.
		LstEmpresas.Clear()
		For I = 0 To MDILantalia.cbEmpresa.ListCount - 1 Step 1
			' J is the position of the first dash. Left(J - 2) keeps the text up to two characters
			' before it, so "001 - Name" (dash at 5) gives "001", which is compared with the
			' current company code.
			J = InStr(MDILantalia.cbEmpresa.List(I), "-")

            If Trim(VB.Left(MDILantalia.cbEmpresa.List(I), J - 2)) <> CR77LibLogin.HSIS.CodEmpresa Then
                LstEmpresas.AddItem(MDILantalia.cbEmpresa.List(I), -1)
            End If
		Next I


	End Sub


	'UPGRADE_WARNING: Event cbTpAcordoConv.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub cbTpAcordoConv_Click() Handles cbTpAcordoConv.Click
		' During form load lfLoading is true, so values set in code do not change the toolbar
		' state. The same pattern string is used by the other change handlers here.
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub

	'UPGRADE_WARNING: Event cbTpAcordoConv1.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub cbTpAcordoConv1_Click() Handles cbTpAcordoConv1.Click
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub

	'UPGRADE_WARNING: Event cbTpAcordoConv2.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub cbTpAcordoConv2_Click() Handles cbTpAcordoConv2.Click
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub


	'UPGRADE_WARNING: Event chkComplem.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub chkComplem_Click() Handles chkComplem.Click

		' lfCaracFl is 1 for a complementary payroll and 0 otherwise. cmdSetaParam_click later
		' copies it to PC_iFolhaComplem.
		If chkComplem.Value = VBRUN.CheckBoxConstants.vbChecked Then

			lfCaracFl = 1
		Else
			lfCaracFl = 0
		End If
		
		F_REM.F_pclCaracFolha = lfCaracFl

		If chkComplem.Value = VBRUN.CheckBoxConstants.vbChecked Then

			SSTab4.Enabled = True
            SSTab4.TabEnabled(0) = True

			' Tab 0 is always usable once complementary is checked. Tabs 1 to 3 depend on the
			' social security type read just below.
			SSTab4.Tab = 0
			'Assume que data de inicio da folha original é a mesma da complementar
			Me.txeDtIniVigOrig.Text = Me.txeDtIniVig.Text
			'UPGRADE_WARNING: Couldn't resolve default property of object CR77Lib.oModObj.CR_f77GetTipoRegPrevFolha(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            iTipoRegPrev = CR77Lib.oModObj.CR_f77GetTipoRegPrevFolha(CR77Lib.P_EmpTpFolha, CStr(GetTextBoxValue(txeTpFolha)))
            ' Types 0 and 3 have no agreement or law data, so all three groups are emptied, combos
            ' go back to their first entry, and tabs 1 to 3 are disabled.
            If (iTipoRegPrev = 0) Or (iTipoRegPrev = 3) Then
                txeDtAcordo.Text = ""
                txeESDtEfAcConv.Text = ""
                txDescrSitGeradora.Text = ""
                cbTpAcordoConv.ListIndex = 0
                txeESDtLei.Text = ""
                txESNrLei.Text = ""
                txeESDtEfLei.Text = ""
                chkESremunSuc.Value = VBRUN.CheckBoxConstants.vbUnchecked
                txeEScompAcConv.Text = ""

                txeDtAcordo1.Text = ""
                txeESDtEfAcConv1.Text = ""
                txDescrSitGeradora1.Text = ""
                cbTpAcordoConv1.ListIndex = 0
                txeESDtLei1.Text = ""
                txESNrLei1.Text = ""
                txeESDtEfLei1.Text = ""
                chkESremunSuc1.Value = VBRUN.CheckBoxConstants.vbUnchecked
                txeEScompAcConv1.Text = ""

                txeDtAcordo2.Text = ""
                txeESDtEfAcConv2.Text = ""
                txDescrSitGeradora2.Text = ""
                cbTpAcordoConv2.ListIndex = 0
                txeESDtLei2.Text = ""
                txESNrLei2.Text = ""
                txeESDtEfLei2.Text = ""
                chkESremunSuc2.Value = VBRUN.CheckBoxConstants.vbUnchecked
                txeEScompAcConv2.Text = ""

                SSTab4.TabEnabled(1) = False
                SSTab4.TabEnabled(2) = False
                SSTab4.TabEnabled(3) = False
            ElseIf iTipoRegPrev = 1 Then
                SSTab4.TabEnabled(1) = True
                SSTab2.TabEnabled(0) = True
                SSTab2.TabEnabled(1) = True
                SSTab2.Tab = 0
                SSTab4.TabEnabled(2) = True
                SSTab5.TabEnabled(0) = True
                SSTab5.TabEnabled(1) = True
                SSTab5.Tab = 0
                SSTab4.TabEnabled(3) = True
                SSTab8.TabEnabled(0) = True
                SSTab8.TabEnabled(1) = True
                SSTab8.Tab = 0
            ElseIf iTipoRegPrev = 2 Then
                ' Type 2 enables the groups but ends with inner tab 1 disabled in each, because
                ' the second assignment overrides the first. Any other type leaves the tab states
                ' as they were.
                SSTab4.TabEnabled(1) = True
                SSTab2.TabEnabled(0) = True
                SSTab2.TabEnabled(1) = True
                SSTab2.TabEnabled(1) = False
                SSTab2.Tab = 0
                SSTab4.TabEnabled(2) = True
                SSTab5.TabEnabled(0) = True
                SSTab5.TabEnabled(1) = True
                SSTab5.TabEnabled(1) = False
                SSTab5.Tab = 0
                SSTab4.TabEnabled(3) = True
                SSTab8.TabEnabled(0) = True
                SSTab8.TabEnabled(1) = True
                SSTab8.TabEnabled(1) = False
                SSTab8.Tab = 0
            End If
        Else
            ' Unchecking disables the whole tab set and clears the original start date, the
            ' consolidation fields and every agreement and law field in all three groups.
            SSTab4.Enabled = False
            Me.txeDtIniVigOrig.Text = ""
            Me.txFolConsolidFolCompl.Text = ""
            Me.lblFolConsolidFolCompl.Caption = ""
            Me.txFolConsolidFolCompl1.Text = ""
            Me.lblFolConsolidFolCompl1.Caption = ""
            Me.txFolConsolidFolCompl2.Text = ""
            Me.lblFolConsolidFolCompl2.Caption = ""
            Me.txeDtAcordo.Text = ""
            Me.txeESDtEfAcConv.Text = ""
            Me.txDescrSitGeradora.Text = ""
            Me.cbTpAcordoConv.ListIndex = 0
            Me.txeDtAcordo1.Text = ""
            Me.txeESDtEfAcConv1.Text = ""
            Me.txDescrSitGeradora1.Text = ""
            Me.cbTpAcordoConv1.ListIndex = 0
            Me.txeDtAcordo2.Text = ""
            Me.txeESDtEfAcConv2.Text = ""
            Me.txDescrSitGeradora2.Text = ""
            Me.cbTpAcordoConv2.ListIndex = 0
            Me.chkESremunSuc.Value = VBRUN.CheckBoxConstants.vbUnchecked
            Me.txeEScompAcConv.Text = ""
            Me.chkESremunSuc1.Value = VBRUN.CheckBoxConstants.vbUnchecked
            Me.txeEScompAcConv1.Text = ""
            Me.chkESremunSuc2.Value = VBRUN.CheckBoxConstants.vbUnchecked
            Me.txeEScompAcConv2.Text = ""
            Me.txeESDtLei.Text = ""
            Me.txESNrLei.Text = ""
            Me.txeESDtEfLei.Text = ""
            Me.txeESDtLei1.Text = ""
            Me.txESNrLei1.Text = ""
            Me.txeESDtEfLei1.Text = ""
            Me.txeESDtLei2.Text = ""
            Me.txESNrLei2.Text = ""
            Me.txeESDtEfLei2.Text = ""
        End If

        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")
        End If

    End Sub

    ''' <summary>
    ''' Like the combo handlers, these checkbox handlers only mark the toolbar when the form is not
    ''' loading.
    ''' </summary>
    Private Sub chkESremunSuc_Click()
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    Private Sub chkESremunSuc1_Click()
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    Private Sub chkESremunSuc2_Click()
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

	Private Sub cmdAprop_click() Handles cmdAprop.Click
		' Errors are ignored, so a failure while showing the list still restores the default mouse
		' pointer.
		On Error Resume Next
		' Passed through F_REM so the modal list form can read the selected payroll type.
		F_REM.F_sTpFolha = txeTpFolha.Text
		MousePointer = VBRUN.MousePointerConstants.vbHourglass
		f76SelFolhaListaAprop.Show(1, Nothing) 'Modal
		VB6Methods.DoEvents6()
		Refresh()
		MousePointer = VBRUN.MousePointerConstants.vbDefault

		' The modal form sets FF_sTpFolApr. If it is empty, nothing was chosen and the form keeps
		' its dates.
		If FF_sTpFolApr = "" Then Exit Sub


		txeDtIniVig.Text = F_dDtIniVig
		txeDtFimVig.Text = F_dDtFimVig

		' Only payroll type 4 copies a pay date, and only when the returned value is a valid date.
		If F_pclTipoFolha = 4 Then
			If VB6Methods.IsDate6(F_dDtPagto) Then
				txeDtPag.Text = F_dDtPagto
			End If
		End If

		' -1 is True in VB. This lets cmdSetaParam_click accept internal types 3 and 4, which
		' require an appropriated payroll.
		liApropriada = -1
		PC_sTpFolApr = FF_sTpFolApr

		' Mode 1 is left untouched. Any other mode becomes 2 and triggers the setup-params toolbar
		' button.
		If lfModoEdicao <> 1 Then
			lfModoEdicao = 2
			CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.tbToolBarToolsSetupParams)
		End If
	End Sub


	Private Sub CmdDesmarca_Click() Handles CmdDesmarca.Click
		Dim I As Short

		For I = 0 To LstEmpresas.ListCount - 1 Step 1
			LstEmpresas.Selected(I) = False
		Next I
	End Sub


	Private Sub cmdEncerram_Click() Handles cmdEncerram.Click
		Dim nivelUsuarioAtual As Short
		Dim nomeUsuarioAtual As String
		Dim privilegioUsuarioAtual As String

		Dim lrPerfil As CRLgnMgr80.CRPerfil
		Dim sProcess As String

		On Error GoTo VB6ErrorHandler

		sProcess = ""

		' The logged-in user's level, name and privilege are saved because a flexible login below
		' may overwrite them. endSub restores them on every exit, including through the error
		' handler.
		nivelUsuarioAtual = CR77LibLogin.HSIS.UsrNivel
		nomeUsuarioAtual = CR77LibLogin.HSIS.UsrNome
		privilegioUsuarioAtual = CR77LibLogin.HSIS.UsrPrivilegioNivel

		If CR77LibLogin.HSIS.UsrNivel > 0 Then

            ' A blank process code means no specific process privilege exists, so the generic
            ' execute check decides alone.
            sProcess = CR_f76BuscaPrivilegios(6, "M06.02.005.005", 1)

			' Privilegios de usuario Neste Processo
			If sProcess = "" Then
				If CR_f76ChecaUsrPriv(sProcess, CRSegMgr80.crEnumPrivilegios.CR_EXECUTE, 1) = False Then
					oErr.CR_Msg(461, 16, "Processo")
					GoTo endSub			'Sai da SUB
				End If
			Else
                If CR_f76ChecaUsrPriv(sProcess, CRSegMgr80.crEnumPrivilegios.CR_EXECUTE, 1) = False Then
					' If the current user lacks the privilege, another user may log in. A
					' cancelled login (Nothing or empty ID) leaves without changes, and the
					' session fields are replaced by that user's profile until endSub.
					lrPerfil = oLogin.CR_LoginInternoFlexivel("")
					If lrPerfil Is Nothing Then GoTo endSub
					If lrPerfil.CR_UserID = "" Then GoTo endSub
                    CR77LibLogin.HSIS.UsrNivel = lrPerfil.CR_UserNivel
                    CR77LibLogin.HSIS.UsrNome = lrPerfil.CR_UserID
                    CR77LibLogin.HSIS.UsrPrivilegioNivel = lrPerfil.CR_UserPrivilegioNivel

					' A user with level 0 from the flexible login skips the re-check. Otherwise
					' "*" or a failed check denies the process.
					If CR77LibLogin.HSIS.UsrNivel > 0 Then

						'As Rotinas que checam privilégios de usuário devem procurar primeiro
						'   se existe privilégio para o processo em questão (Estrutura de Processos CR_f76BuscaPrivilegios).
						'Se o processo já tiver privilégio checado, NÃO deve checar privilégio secundário, pois, pode gerar
						'   incoerência na checagem.

                        sProcess = CR_f76BuscaPrivilegios(6, "M06.02.005.005", 1)
						' Privilegios de usuario Neste Processo
						If sProcess = "*" Then
							oErr.CR_Msg(461, 16, "Processo")
							GoTo endSub			'Sai da SUB
						End If
						' Privilegios de usuario Neste Processo
						If CR_f76ChecaUsrPriv(sProcess, CRSegMgr80.crEnumPrivilegios.CR_EXECUTE, 1) = False Then
							oErr.CR_Msg(461, 16, "Processo")
							GoTo endSub			'Sai da SUB
						End If
					End If
				ElseIf CR_f76ChecaUsrPriv(sProcess, CRSegMgr80.crEnumPrivilegios.CR_EXECUTE, 0) = False Then
					GoTo endSub
                End If
			End If
		End If

		lfModoEdicao = 0

		' PC_fFolhaFechada still holds the old state here, so true means this action reopens the
		' payroll.
		If PC_fFolhaFechada Then
			' A notice is saved only when a notice user code is set. Its user is the one currently
			' in HSIS, which may be the flexible-login user, since restoring happens later at
			' endSub.
			If Trim(sCodUsrCtrAvs) <> "" Then
				With oEmlCtrAvs
					.TipoAviso = 4
					.CodUsuario = CR77LibLogin.HSIS.UsrNome
					.CodPessoa = 0
					.TextoMens = "Reabertura de Folha de Pagamento: " & CR77LibLogin.HSIS.CodEmpresa & "-" & CR77LibLogin.HSIS.NomeEmpresa & " "
					.TextoMens = .TextoMens & (CRLib80.CRBiblioteca.GetTextBoxValue(Me.txeTpFolha) & "-")
					.TextoMens = .TextoMens & Me.txNomeFol.Text & " Compet.: " & Me.txeCompet.Text
					.Situacao = 0
					.Salva(1)
				End With
			End If
			oAudit.CR_Registra("Reabertura de Folha de Folha: " & MDILantalia.stBar_Panel2.Text & "-" & MDILantalia.stBar_Panel4.Text & "-" & Me.txeCompet.FormattedText)
		Else
			oAudit.CR_Registra("Encerramento de Folha: " & MDILantalia.stBar_Panel2.Text & "-" & MDILantalia.stBar_Panel4.Text & "-" & Me.txeCompet.FormattedText)
		End If

		' The new closed state comes from the first option button.
		PC_fFolhaFechada = Me.optEncerra(0).Value
		CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.tbToolBarToolsSetupParams)

		' Label3 becomes visible only after a successful cmdSetaParam_click. Rerunning it
		' refreshes the status bar's "Encerrada"/"Aberta" text and the calculation parameters.
		If Label3.Visible = True Then
            Call cmdSetaParam_click()
        End If

endSub:
        CR77LibLogin.HSIS.UsrNivel = nivelUsuarioAtual
        CR77LibLogin.HSIS.UsrNome = nomeUsuarioAtual
        CR77LibLogin.HSIS.UsrPrivilegioNivel = privilegioUsuarioAtual
		Exit Sub
VB6ErrorHandler: 
		Dim hRetorno As Short = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Encerramento", 0)
		Resume endSub
	End Sub


	''' <summary>
	''' Index chooses which pick list to open. Single quotes in values are doubled so they stay
	''' inside SQL string literals. PL1.Sql gets the table list and WHERE part, and the two order
	''' clauses sort by code or by name.
	''' </summary>
	Private Sub cmdPlist_Click(ByRef Index As Short)
		Dim tmpSQL As String

		' An index outside 0 to 6 opens PL1 as an item list with whatever settings earlier calls
		' left.
		On Error Resume Next
		tmpSQL = ""

		MousePointer = VBRUN.MousePointerConstants.vbHourglass
		PL1.Tipo = CRPLst80.crEnumTipoPickList.plBaseItens
		PL1.Indice = Index

		'Passando parametros para a pickklist
		Select Case Index
			'- CodFolha
			Case 0
				' Choosing a new payroll type clears the appropriated flag, so types 3 and 4 need
				' cmdAprop_click again before cmdSetaParam_click accepts them.
				liApropriada = 0
				PL1.Tipo = CRPLst80.crEnumTipoPickList.plBaseCodigo
				PL1.Titulo = "Cadastro de Folhas"
				PL1.Campo1 = "tflCodFolha"
				PL1.Campo2 = "tflDenominRotina"
				' When payrolls are linked to users and the user's level is not 0, only enabled
				' payrolls of P_EmpTpFolha linked to one of the user's profiles are listed. The
				' user name is compared in upper case.
				If F_Opcoes.VincEspFolhaUsr And CR77LibLogin.HSIS.UsrNivel <> 0 Then
					tmpSQL = "TIPOFOLHA, SIS_PERFIL_FOLHA WHERE tflCodFolha = CodFolha"
					tmpSQL = tmpSQL & " AND tflCodEmpresa='" & Replace(P_EmpTpFolha, "'", "''") & "' AND (tflHabilitado = 0 OR tflHabilitado Is Null)"
					tmpSQL = tmpSQL & " AND CodPerfil IN"
					tmpSQL = tmpSQL & " (SELECT CodPerfil FROM SIS_USUARIO_PERFIL"
					tmpSQL = tmpSQL & " WHERE CodUsuario = '" & Replace(UCase(CR77LibLogin.HSIS.UsrNome), "'", "''") & "')"
				Else
					tmpSQL = "TIPOFOLHA WHERE tflCodEmpresa='" & Replace(P_EmpTpFolha, "'", "''") & "' AND (tflHabilitado = 0 OR tflHabilitado Is Null)"
				End If
				PL1.Sql = tmpSQL
				PL1.SqlOrdCod = "ORDER BY tflCodFolha ASC"
				PL1.SqlOrdAlfa = "ORDER BY tflDenominRotina ASC"
				'-PerIni, PerFim
			Case 1, 2, 3
				PL1.Tipo = CRPLst80.crEnumTipoPickList.plBaseCodigo
				PL1.Titulo = "Seleção de Folhas"
				PL1.Campo1 = "tflCodFolha"
				PL1.Campo2 = "tflDenominRotina"
				PL1.Campo3 = "pclDtInicVigencia"
				PL1.Campo4 = "pclDtFimVigencia"
				' Lists calculation parameters of the logged company for the current competence
				' llCompetencia, limited to payrolls whose characteristic and validity are both 0.
				tmpSQL = "PARAMCALC, TIPOFOLHA WHERE pclCodEmpresa = '" & Replace(CR77LibLogin.HSIS.CodEmpresa, "'", "''") & "'"
				tmpSQL = tmpSQL & " AND pclCodFolha = tflCodFolha"
				tmpSQL = tmpSQL & " AND pclDataCompetencia = " & CStr(llCompetencia)
				tmpSQL = tmpSQL & " AND pclCaracFolha = 0"
				tmpSQL = tmpSQL & " AND pclValidFolha = 0"
				PL1.Sql = tmpSQL
				PL1.SqlOrdCod = "ORDER BY tflCodFolha ASC"
				PL1.SqlOrdAlfa = "ORDER BY tflDenominRotina ASC"
				'-Sindicatos
			Case 4, 5, 6
				PL1.Tipo = CRPLst80.crEnumTipoPickList.plBaseCodigo
				PL1.Titulo = "Sindicatos"
				PL1.Campo1 = "sinCodSindicato"
				PL1.Campo2 = "sinNomeSindicato"
				PL1.Sql = "SINDICATO WHERE (sinHabilitado Is Null or sinHabilitado = 0)"
				PL1.SqlOrdCod = "ORDER BY  sinCodSindicato ASC"
				PL1.SqlOrdAlfa = "ORDER BY sinNomeSindicato ASC"
		End Select
		PL1.Ativa()

	End Sub

	Private Sub CmdSeleciona_Click() Handles CmdSeleciona.Click
		Dim I As Short
		For I = 0 To LstEmpresas.ListCount - 1 Step 1
			LstEmpresas.Selected(I) = True
		Next I
	End Sub

	'UPGRADE_WARNING: Event cmdSetaParam.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub cmdSetaParam_click() Handles cmdSetaParam.Click
		Dim sMens As String = ""


		' Carrega variaveis publicas para parametros de calculo
		PC_sNomeFolha = txNomeFol.Text
		PC_lCompetencia = llCompetencia
		'UPGRADE_WARNING: Couldn't resolve default property of object GetTextBoxValue(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		PC_sTpFolha = CStr(GetTextBoxValue(txeTpFolha))

		' Atualização 325 ------------------
		PC_iTipoFlCalc = liTpIntFl
		' Internal types 3 and 4 need an appropriated payroll chosen through cmdAprop_click. Any
		' other type uses the typed payroll as its own appropriated payroll.
		If liTpIntFl = 3 Or liTpIntFl = 4 Then
			If Not liApropriada Then
				'UPGRADE_WARNING: Couldn't resolve default property of object CR77Lib.oErr.CR_Msg(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
				oErr.CR_Msg(129, 16, "Crítica")
				Exit Sub
			End If
		Else
			'UPGRADE_WARNING: Couldn't resolve default property of object GetTextBoxValue(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			FF_sTpFolApr = CStr(GetTextBoxValue(txeTpFolha))
			liApropriada = -1
		End If
		' Atualização 325 ------------------

		PC_sTpFolApr = FF_sTpFolApr

		' Atualização 173 -------------------------
		PC_dDtIniVig = txeDtIniVig.FormattedText
		PC_dDtFimVig = txeDtFimVig.FormattedText
		PC_iFolhaComplem = lfCaracFl
		PC_iValidade = 0 'Mantem sempre Ativo para selecao de Folha (Rotina Sistema)
		' Type 4 cannot continue without a valid pay date, and focus returns to that field.
		If liTpIntFl = 4 Then 'Existe Data Pagamento - Apurada
			If Not VB6Methods.IsDate6(txeDtPag.FormattedText) Then
				oErr.CR_Msg(22, 16, "Seleção")
				'UPGRADE_WARNING: Couldn't resolve default property of object txeDtPag. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
				txeDtPag.SetFocus()
				Exit Sub
			End If
		End If

		'UPGRADE_WARNING: Couldn't resolve default property of object GetTextBoxValue(txeDtPag). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		If GetTextBoxValue(txeDtPag) = "" Then
			PC_dDtPagto = ""
		Else
			PC_dDtPagto = txeDtPag.FormattedText
		End If
		' Atualização 173 -------------------------

		' Atualização 309 --------------------------
		If Me.chkComplem.Value = VBRUN.CheckBoxConstants.vbChecked Then
			PC_dDtIniVigOrig = txeDtIniVigOrig.FormattedText
			' The original competence is year followed by a two-digit month of the original start
			' date. For example, March 2024 gives "2024" & "03" = 202403.
			PC_lCompetOrig = CInt(CStr(DateAndTime.Year(CDate(PC_dDtIniVigOrig))) & VB6Methods.Format6(DateAndTime.Month(CDate(PC_dDtIniVigOrig)), "0#", 0, 0))
			With oSelFol
				.CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
				.CodFolha = PC_sTpFolha
				.DataCompetencia = PC_lCompetOrig
				.DtInicVigencia = PC_dDtIniVigOrig
				.CaracFolha = 0
				.ValidFolha = 0
				.TotalSet = False
				.MontaSet(CR77Lib.P_EmpTpFolha)
				' Return 1 means the original payroll's parameters were not found, and the message
				' includes the SQL from Reserva. Above 1, the code jumps to the end and skips the
				' status bar, CR_sSetIniParamCalc and F_fFolhaSelec.
				If .Retorno = 1 Then
					sMens = "Parâmetro de Cálculo da Folha original não encontrado!"
					sMens = sMens & "   Parâmetros Empresa: " & CR77LibLogin.HSIS.CodEmpresa & " Folha: " & PC_sTpFolha & " Compet: " & CStr(PC_lCompetOrig) & " Vig.: " & PC_dDtIniVigOrig & " CaracFolha: 0 ValidFolha: 0 EmpTpFolha: " & CR77Lib.P_EmpTpFolha
					sMens = sMens & "   Sql: " & .Reserva
					VB6Methods.MsgBox6(sMens, MsgBoxStyle.Critical, "Crítica")
					Exit Sub
				ElseIf .Retorno > 1 Then
					GoTo TerminaProcessamDtFimVigOrig
				End If
				' After reading the original end date, oSelFol is loaded again with the current
				' payroll from F_REM.SF, so later users of oSelFol see the selected payroll rather
				' than the original.
				PC_dDtFimVigOrig = CStr(.DtFimVigencia)
				.CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
				.CodFolha = F_REM.SF.CodFolha
				.DataCompetencia = F_REM.SF.Compet
				.DtInicVigencia = F_REM.SF.DtVigencia
				.CaracFolha = F_REM.SF.Carac
				.ValidFolha = 0
				.TotalSet = False
				.MontaSet(CR77Lib.P_EmpTpFolha)
			End With
		Else
			' For a payroll that is not complementary, the "original" values equal the current
			' ones.
			PC_dDtIniVigOrig = PC_dDtIniVig
			PC_lCompetOrig = PC_lCompetencia
			PC_dDtFimVigOrig = PC_dDtFimVig
		End If
		' Atualização 309 --------------------------


		Label3.Visible = True
		' Atualização 109 --------------------------------------------
		'UPGRADE_WARNING: Couldn't resolve default property of object MDILantalia.stBar_Panel3. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		MDILantalia.stBar_Panel3.Text = VB6Methods.Format6(PC_sTpFolha, "0#\.0#", 0, 0)
		'UPGRADE_WARNING: Couldn't resolve default property of object MDILantalia.stBar_Panel4. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		MDILantalia.stBar_Panel4.Text = PC_sNomeFolha
		'   Indica qual o tipo de folha
		If PC_iTipoFlCalc = 2 Then
			If PC_iFolhaComplem = 3 Then
				MDILantalia.stBar_Panel4.Text = PC_sNomeFolha & " - Normal"
			ElseIf PC_iFolhaComplem = 4 Then
				MDILantalia.stBar_Panel4.Text = PC_sNomeFolha & " - Coletivas"
			End If
		ElseIf PC_iTipoFlCalc = 3 Then 
			If PC_iFolhaComplem = 0 Then
				MDILantalia.stBar_Panel4.Text = PC_sNomeFolha & " - Normal"
			ElseIf PC_iFolhaComplem = 1 Then
				MDILantalia.stBar_Panel4.Text = PC_sNomeFolha & " - Complementar"
			End If
		Else
			If PC_iFolhaComplem = 1 Then
				MDILantalia.stBar_Panel4.Text = PC_sNomeFolha & " - Complementar"
			End If
		End If
		' Atualização 109 --------------------------------------------
		'UPGRADE_WARNING: Couldn't resolve default property of object MDILantalia.stBar_Panel5. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		MDILantalia.stBar_Panel5.Text = VB6Methods.Format6(PC_lCompetencia, "####\/0#", 0, 0)
		'UPGRADE_WARNING: Couldn't resolve default property of object MDILantalia.stBar_Panel6. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		MDILantalia.stBar_Panel6.Text = IIf(PC_fFolhaFechada, "Encerrada", "Aberta")


        'UPGRADE_WARNING: Couldn't resolve default property of object frEncerramento.Enabled. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        frEncerramento.Enabled = True
		
		' Called only after every PC_ global above is set, since it starts the calculation
		' parameters from them.
		CR_sSetIniParamCalc()
        
        F_fFolhaSelec = True
		
		oAudit.CR_Registra("Seleção de Folha: " & MDILantalia.stBar_Panel2.Text & "-" & MDILantalia.stBar_Panel4.Text & "-" & Me.txeCompet.FormattedText)

TerminaProcessamDtFimVigOrig: 
	End Sub


	'UPGRADE_WARNING: Event f76SelFolhaEditaESocial30.Activate may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub Form_Activate() Handles Me.Activate

		' In direct selection mode the form commits the selection at once and closes without user
		' interaction.
		If F_SelecaoDireta Then
            cmdSetaParam_click()
			VB6Methods.Unload6(Me)
		End If

	End Sub

End Class
