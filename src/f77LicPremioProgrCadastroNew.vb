' Shows Licença Prêmio programming records as a tree grouped by competence, person and period, and
' lets the user add, edit or delete them. The filters (branch, person type, lotação, competence
' and the person chosen in CRMATR1) are kept in shared F_REM fields. cmdBusca_Click and
' sMostraProgramacao read those fields to rebuild the tree. Clicking a period node decodes its key
' back into F_REM, and the Edit and Delete actions use those values. After the modal edit form
' closes, the combos are synced again and the tree is rebuilt. While code sets combo selections,
' lfLoading stops their Click handlers from starting extra searches.
Option Strict Off
Option Explicit On

Imports System.Collections.Generic
Imports ADODB
Imports CRLib80
Imports CRPLst80
Imports CRSegMgr80
Imports CRSelMat80
Imports CRToolBar80
Imports VBLibrary
Imports VB = Microsoft.VisualBasic

Partial Friend Class f77LicPremioProgrCadastroNew
	Inherits VBLibrary.VB6Form
	'**********************************************************************************
	'*      TELA DE PROGRAMAÇÃO DE LICENÇA PRÊMIO                                     *
	'**********************************************************************************
	Private oProgLP As New o77LicPremioProgramacao
	''' <summary>
	''' True while code sets cbFilial or cbTpPes. Any Click raised during that time clears the tree
	''' but skips the search, so only one search runs at the end.
	''' </summary>
	Private lfLoading As Boolean
	Private liIndice As Short
	''' <summary>
	''' Privilege string loaded in Form_Load. It is checked before insert and delete, and passed to
	''' the edit form.
	''' </summary>
	Private lsUsrPrivInd As String = ""
	
	Private Sub cbFilial_Click() Handles cbFilial.Click
		
		sLimpaTela()
		' The "TODAS" entry maps to branch 0. The lotação picklist refuses branch 0, and the
		' selection picklist then drops its branch condition.
		If cbFilial.List(cbFilial.ListIndex) = "TODAS" Then
			F_REM.F_plpNroFilial = 0
		Else 
			F_REM.F_plpNroFilial = cbFilial.ItemData(cbFilial.ListIndex)
		End If 
		If Not lfLoading Then
			cmdBusca_Click()
		End If
	End Sub
	
	Private Sub sLimpaTela()
		
		TWPLP.Nodes.Clear()
		CRTBAR1.CR_SetBotao(crEnumTBBotoes.ToolEXCLUI, crEnumTBBotaoStatus.DesativaBotao)
		CRTBAR1.CR_SetBotao(crEnumTBBotoes.ToolEDITA, crEnumTBBotaoStatus.DesativaBotao)
		CRTBAR1.CR_SetBotao(crEnumTBBotoes.ToolIMPRIME, crEnumTBBotaoStatus.DesativaBotao)
		F_REM.F_plpMatricula = 0
	End Sub
	
	Private Sub cbTpPes_Click() Handles cbTpPes.Click
		
		Dim lsTmp As String = ""
		Dim liInd As Short
		
		sLimpaTela()
		lsTmp = cbTpPes.Text
		
		' The person-type code is the text before the first dash of the entry, so "E-Something"
		' gives "E".
		liInd = InStr(lsTmp, "-")
		lsTmp = VB.Left(lsTmp, liInd - 1)
		
		liInd = CR77Lib.oFAD.CR_fGetAgrupMatricula(lsTmp, F_REM.F_plpCodAgrup)
		
		CR77Lib.PC_sTipoPessoa = lsTmp
		
		If Not lfLoading Then
			cmdBusca_Click()
		End If
	End Sub
	
	Private Sub cmdBusca_Click() Handles cmdBusca.Click
		
        ' Errors inside the search are ignored, so the cursor is always reset afterwards.
        On Error Resume Next
		
		' With no person chosen in the selector, the search covers everyone, so a competence is
		' required.
		If CRMATR1.CR_oCodPessoa = 0 Then
			F_REM.F_plpCodPessoa = 0
			If CRBiblioteca.GetTextBoxValue(txeDataCompet) = "" Then
				oErr.CR_Msg(130, 16, "Busca")
				txeDataCompet.SetFocus()
				Exit Sub
			End If
		End If
		
		Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
		
		sLimpaTela()
		sMostraProgramacao()
		
		CRTBAR1.CR_SetBotao(crEnumTBBotoes.ToolIMPRIME, crEnumTBBotaoStatus.AtivaBotao)
		
		Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
		
	End Sub
	
	''' <summary>
	''' Builds a three-level tree (Root, then COMPET, then PES, then PER) from a single sequential
	''' read using control breaks. Each row is compared with the previous row's person, competence
	''' and sequence. A period node is written only when that key changes, or after the loop ends.
	''' Its start date comes from the group's first row, and its end date and status come from the
	''' group's last row.
	''' </summary>
	Private Sub sMostraProgramacao()
		
		Dim lsArgumento As String = ""
		Dim lsKey As String = ""
		Dim oNode As VB6Node
		Dim liPessoaAtu, liCompetAtu As Integer
		Dim lsDtIniLPVigtAtu As String = ""
		Dim lsDtFimLPVigtAtu As String = ""
		Dim liNroSeq As Integer
		Dim liStatus As Short
		'
		'
		On Error GoTo Trata_Erro
		'
		Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
		TWPLP.Nodes.Clear()
		'
		TWPLP.Style = MSComctlLib.TreeStyleConstants.tvwTreelinesPlusMinusPictureText
		TWPLP.LabelEdit = MSComctlLib.LabelEditConstants.tvwManual
		TWPLP.ImageList = MDILantalia.ImageList1
		TWPLP.Indentation = 2
		
		lsArgumento = "Root"
		oNode = TWPLP.Nodes.Add(Nothing, MSComctlLib.TreeRelationshipConstants.tvwNext, lsArgumento, "Programação de Licença Prêmio", 0, 0)
		oNode.Image = 30
		oNode.Expanded = True
		'
		With oProgLP
			.CodEmpresa = HSIS.CodEmpresa
			.NroFilial = F_REM.F_plpNroFilial
			.CodAgrupMatric = F_REM.F_plpCodAgrup
			.CodLotacao = txLotacao.Text
			' Val turns an empty competence into 0.
			.CompetLP = Val(CRBiblioteca.GetTextBoxValue(txeDataCompet))
			.CodPessoa = F_REM.F_plpCodPessoa
			' TotalSet True opens a listing; deletion reopens the same object with TotalSet False
			' and a full key.
			.NroSeq = 0
			.TotalSet = True
			.MontaSet()
			' The previous-row trackers start at 0, and the liPessoaAtu > 0 guards stop the first
			' row from closing a period that does not exist.
			liPessoaAtu = 0
			liCompetAtu = 0
			liNroSeq = 0
			Do While .Retorno = 0
				' Rows (p5, 202301, seq 1, start A), (p5, 202301, seq 1, end C), (p5, 202301, seq
				' 2) produce, at the third row, node "PER52023011" labelled "A - C" under
				' "PES5202301".
				If (.CodPessoa <> liPessoaAtu And liPessoaAtu > 0) Or (.CompetLP <> liCompetAtu And liPessoaAtu > 0) Or (.NroSeq <> liNroSeq And liPessoaAtu > 0) Then
					lsKey = "PES" & liPessoaAtu & liCompetAtu
					lsArgumento = "PER" & liPessoaAtu & liCompetAtu & liNroSeq
					' Status 0 on the group's last row adds the pending-portal suffix.
					oNode = TWPLP.Nodes.Add(lsKey, MSComctlLib.TreeRelationshipConstants.tvwChild, lsArgumento, VB6Methods.Format6(lsDtIniLPVigtAtu, "dd/mm/yyyy", 0, 0) & " - " & VB6Methods.Format6(lsDtFimLPVigtAtu, "dd/mm/yyyy", 0, 0) & If(liStatus = 0, " - (Origem Portal - Pendente)", ""), 0, 0)
					oNode.Image = 19
					oNode.Tag = lsArgumento
					oNode.Expanded = True
				End If
				' The start date is captured only on the first row of each
				' person/competence/sequence group.
				If .CodPessoa <> liPessoaAtu Or .CompetLP <> liCompetAtu Or liNroSeq <> .NroSeq Then
					lsDtIniLPVigtAtu = .InicPerAquisitivo
				End If
				If .CompetLP <> liCompetAtu Then
					lsKey = "Root"
					lsArgumento = "COMPET" & .CompetLP
					' The label is MM/YYYY taken from yyyymm, so 202305 becomes "05/2023".
					oNode = TWPLP.Nodes.Add(lsKey, MSComctlLib.TreeRelationshipConstants.tvwChild, lsArgumento, "Programação de Licença Prêmio de " & VB.Right(CStr(.CompetLP), 2) & "/" & VB.Left(CStr(.CompetLP), 4), 0, 0)
					oNode.Image = 23
					oNode.Tag = lsArgumento
					oNode.Expanded = True
				End If
				' The two branches add the same node. Together they add a person node whenever the
				' person or the competence changes, keyed "PES" & person & competence, for example
				' "PES123202305". A change in sequence alone reuses the existing person node.
				If .CodPessoa <> liPessoaAtu And .CompetLP = liCompetAtu Then
					lsKey = "COMPET" & .CompetLP
					lsArgumento = "PES" & .CodPessoa & .CompetLP
					oNode = TWPLP.Nodes.Add(lsKey, MSComctlLib.TreeRelationshipConstants.tvwChild, lsArgumento, .NroMatrExterno & " - " & .NomeExtenso, 0, 0)
					oNode.Image = 24
					oNode.Tag = lsArgumento
					oNode.Expanded = True
				ElseIf .CompetLP <> liCompetAtu Then 
					lsKey = "COMPET" & .CompetLP
					lsArgumento = "PES" & .CodPessoa & .CompetLP
					oNode = TWPLP.Nodes.Add(lsKey, MSComctlLib.TreeRelationshipConstants.tvwChild, lsArgumento, .NroMatrExterno & " - " & .NomeExtenso, 0, 0)
					oNode.Image = 24
					oNode.Tag = lsArgumento
					oNode.Expanded = True
				End If
				' Remember this row so the next row can detect a group change. The end date and
				' status are overwritten row by row, so the last row of a group wins.
				liCompetAtu = .CompetLP
				liStatus = .Status
				lsDtFimLPVigtAtu = .FimPerAquisitivo
				liPessoaAtu = .CodPessoa
				liNroSeq = .NroSeq
				.LeProximo()
			Loop 
			' Writes the last open period. liCompetAtu stays 0 only when no row was read.
			If liCompetAtu > 0 Then
				lsKey = "PES" & liPessoaAtu & liCompetAtu
				lsArgumento = "PER" & liPessoaAtu & liCompetAtu & liNroSeq
				oNode = TWPLP.Nodes.Add(lsKey, MSComctlLib.TreeRelationshipConstants.tvwChild, lsArgumento, VB6Methods.Format6(lsDtIniLPVigtAtu, "dd/mm/yyyy", 0, 0) & " - " & VB6Methods.Format6(lsDtFimLPVigtAtu, "dd/mm/yyyy", 0, 0) & If(liStatus = 0, " - (Origem Portal - Pendente)", ""), 0, 0)
				oNode.Image = 19
				oNode.Tag = lsArgumento
				oNode.Expanded = True
			End If
		End With
' Reached both after normal completion and from the error handler, so the message area and the
' cursor are always reset.
Trata_Saida: 
		CR77Lib.CR_sExibeMsg(1, "")
		Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
		Exit Sub
		
Trata_Erro: 
		oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Exibe Programação")
		Resume Trata_Saida
		Resume
	End Sub
	
	''' <summary>
	''' Configures picklist PL1 for the given index. The choice comes back through PL1_Change with
	''' the same index.
	''' </summary>
	Private Sub cmdPLst_Click(ByRef Index As Short)
        Dim sSQL As String = ""

        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

        PL1.DBClasse = HSIS.BDClasse
        SetaConexao(PL1.DBConexao)
        PL1.Indice = Index
        Select Case Index
            Case 0
                ' The lotação list needs a specific branch.
                If F_REM.F_plpNroFilial = 0 Then
                    oErr.CR_Msg(450, 16, "Crítica")
                    cmdPLst(0).SetFocus()
                    Exit Sub
                End If
                PL1.Tipo = crEnumTipoPickList.LotacaoPes
                PL1.Titulo = "Lotação"
                PL1.CodEmpresa = HSIS.CodEmpresa
                PL1.NroFilial = F_REM.F_plpNroFilial
                PL1.Restricao = oModObj.CR_TipoRestricao
                PL1.UserGrupo = HSIS.UsrNivel
                PL1.UserID = HSIS.UsrNome
            Case 2
                PL1.Tipo = crEnumTipoPickList.Quaisquer
                PL1.Titulo = "Identificação de Seleção"
                PL1.TituloCol2 = "Cód. Empresa"
                ' Database class 0 needs the column name in brackets.
                If HSIS.BDClasse = 0 Then
                    PL1.Campo1 = "DISTINCT [plpIdSelecao]"
                Else
                    PL1.Campo1 = "DISTINCT plpIdSelecao"
                End If
                PL1.Campo2 = "mteCodEmpresa"
                ' Holds only the table list and the WHERE clause. The selected columns go into
                ' Campo1 and Campo2.
                sSQL = "PROGRAMACAO_LIC_PREMIO, MATRICULA_EXTERNA "
                ' Single quotes are doubled so the value stays a valid SQL string literal.
                sSQL = sSQL & " WHERE mteCodEmpresa='" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
                If F_REM.F_plpCodAgrup <> "" Then
                    sSQL = sSQL & " AND mteCodAgrupMatr='" & Replace(F_REM.F_plpCodAgrup, "'", "''") & "'"
                End If
                sSQL = sSQL & " AND mteCandidato=0"
                If F_REM.F_plpNroFilial > 0 Then
                    sSQL = sSQL & " AND mteNroFilial=" & F_REM.F_plpNroFilial
                End If
                sSQL = sSQL & " AND mteCodPessoa=prfCodPessoa"
                ' CInt requires a numeric competence in the text box.
                sSQL = sSQL & " AND plpCompetLP=" & CInt(CRBiblioteca.GetTextBoxValue(txeDataCompet))
                PL1.Sql = sSQL
                PL1.SqlOrdCod = "ORDER BY plpIdSelecao ASC"
            ' The same query as index 2, but without the grouping and branch conditions.
            Case 3
                PL1.Tipo = crEnumTipoPickList.Quaisquer
                PL1.Titulo = "Identificação de Seleção"
                PL1.TituloCol2 = "Cód. Empresa"
                If HSIS.BDClasse = 0 Then
                    PL1.Campo1 = "DISTINCT [plpIdSelecao]"
                Else
                    PL1.Campo1 = "DISTINCT plpIdSelecao"
                End If
                PL1.Campo2 = "mteCodEmpresa"
                sSQL = "PROGRAMACAO_LIC_PREMIO, MATRICULA_EXTERNA "
                sSQL = sSQL & " WHERE mteCodEmpresa='" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
                sSQL = sSQL & " AND mteCandidato=0"
                sSQL = sSQL & " AND mteCodPessoa=prfCodPessoa"
                sSQL = sSQL & " AND plpCompetLP=" & CInt(CRBiblioteca.GetTextBoxValue(txeDataCompet))
                PL1.Sql = sSQL
                PL1.SqlOrdCod = "ORDER BY plpIdSelecao ASC"
        End Select

        PL1.Ativa()
    End Sub
	
	Private Sub CRMATR1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short) Handles CRMATR1.Erro
		
		Call CR77Lib.oErr.CR_ExibeErros(CodErro, Descricao, 16, Onde, Tipo)
		
	End Sub
	
	Private Sub CRMATR1_Resposta(ByVal Status As Boolean) Handles CRMATR1.Resposta
		VB6Methods.DoEvents6()
		Dim liInd As Short
		Dim liInd2 As Short
		Dim liResult As Short
		Dim lsTmp As String
		
		' Copies the chosen person's branch, grouping, type and code into F_REM, then syncs both
		' combos under lfLoading, then runs one search.
		If Status = True Then
			
			F_REM.F_plpNroFilial = CRMATR1.CR_oNroFilial
			F_REM.F_plpCodAgrup = CRMATR1.CR_oCodAgrupMatr
			F_REM.F_plpTpPessoa = CRMATR1.CR_oTpPessoaCodigo
			F_REM.F_plpCodPessoa = CRMATR1.CR_oCodPessoa
			lfLoading = True
			For liInd = 0 To cbFilial.ListCount - 1
				If CShort(cbFilial.ItemData(liInd)) = F_REM.F_plpNroFilial Then
					cbFilial.ListIndex = liInd
					Exit For
				End If
			Next 
			For liInd = 0 To cbTpPes.ListCount - 1
				lsTmp = cbTpPes.List(liInd)
				liInd2 = InStr(lsTmp, "-")
				If VB.Left(lsTmp, liInd2 - 1) = F_REM.F_plpTpPessoa Then
					cbTpPes.ListIndex = liInd
					Exit For
				End If
			Next 
			lfLoading = False
			cmdBusca_Click()
		Else 
			' The selection was cleared, so the person filter is dropped and the selector restarts
			' with Candidato set to 0.
			Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
			F_REM.F_plpCodPessoa = 0
			MATRIC.Candidato = 0
			liResult = CR_fStartMATRIC(CRMATR1)
			Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
		End If 
	End Sub
	
	Private Sub CRTBAR1_Clicado(ByVal Button As VB6Button) Handles CRTBAR1.Clicado
		
		On Error GoTo Trata_Erro
		
		Dim liResult As Short
		Dim lsTmp As String = ""
		Dim lsTmp2 As String = ""
		Dim liInd As Short
		
		Select Case Button.Key
			
			Case "SAI"
				VB6Methods.Unload6(Me)
				Exit Sub
				
			' Requires the insert privilege and a valid competence. It then opens the edit form
			' modally in mode 0 with no person set.
			Case "INCLUI"
				
				If CR_f76ChecaUsrPriv(lsUsrPrivInd, crEnumPrivilegios.InclusaoPriv, 0) = False Then
					Exit Sub
				End If
				If oLib.CR_fValidaCompetencia(CStr(CRBiblioteca.GetTextBoxValue(txeDataCompet))) <> crEnumValCompetencia.CompetenciaOK Then
					liResult = oErr.CR_Msg(535, 16, "Crítica")
					txeDataCompet.SetFocus()
					Exit Sub
				End If
				Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
				'
				F_REM.F_plpModoAbre = 0
				F_REM.F_plpCodPessoa = 0
				F_REM.F_plpDataCompet = Val(CRBiblioteca.GetTextBoxValue(txeDataCompet))
				f77LicPremioProgrEdita.Show(1, Nothing)
				' After the form closes, the combos are synced to the branch and person type now
				' held in F_REM.
				lfLoading = True
				'
				For liInd = 0 To cbFilial.ListCount - 1
					If CShort(cbFilial.ItemData(liInd)) = F_REM.F_plpNroFilial Then
						cbFilial.ListIndex = liInd
						Exit For
					End If
				Next 
				'
				For liInd = 0 To cbTpPes.ListCount - 1
					lsTmp = cbTpPes.List(liInd)
					liResult = InStr(lsTmp, "-")
					lsTmp = VB.Left(lsTmp, liResult - 1)
					If lsTmp = F_REM.F_plpTpPessoa Then
						cbTpPes.ListIndex = liInd
						Exit For
					End If
				Next 
				lfLoading = False
				'
				VB6Methods.DoEvents6()
				sMostraProgramacao()
				' Leaves no person held in F_REM after the refresh.
				F_REM.F_plpCodPessoa = 0
				Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
				
			' Mode 1 edits the period whose person, competence and sequence NodeClick stored in
			' F_REM.
			Case "EDITA"
				'
				Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
				'
				F_REM.F_plpModoAbre = 1
				F_REM.F_plpUsrPriv = lsUsrPrivInd
				f77LicPremioProgrEdita.Show(1, Nothing)
				lfLoading = True
				'
				For liInd = 0 To cbFilial.ListCount - 1
					If CShort(cbFilial.ItemData(liInd)) = F_REM.F_plpNroFilial Then
						cbFilial.ListIndex = liInd
						Exit For
					End If
				Next 
				'
				For liInd = 0 To cbTpPes.ListCount - 1
					lsTmp = cbTpPes.List(liInd)
					liResult = InStr(lsTmp, "-")
					lsTmp = VB.Left(lsTmp, liResult - 1)
					If lsTmp = F_REM.F_plpTpPessoa Then
						cbTpPes.ListIndex = liInd
						Exit For
					End If
				Next 
				'
				lfLoading = False
				'
				VB6Methods.DoEvents6()
				sMostraProgramacao()
				F_REM.F_plpCodPessoa = 0
				Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
				'
				VB6Methods.DoEvents6()
				' The rebuilt tree has no selected node, so Edit and Delete are disabled until a
				' period is clicked again.
				CRTBAR1.CR_SetBotao(crEnumTBBotoes.ToolEDITA, crEnumTBBotaoStatus.DesativaBotao)
				CRTBAR1.CR_SetBotao(crEnumTBBotoes.ToolEXCLUI, crEnumTBBotaoStatus.DesativaBotao)
				Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
				
			' Deletes the period selected in NodeClick. It refuses when a payroll calculation
			' exists for that person and competence. The confirmation defaults to No.
			Case "EXCLUI"
				'
				If CR_f76ChecaUsrPriv(lsUsrPrivInd, crEnumPrivilegios.ExclusaoPriv, 0) = False Then
					Exit Sub
				End If
				If F_Main.oREMObj.REM_fTemCalculoLicPremio(CR77Lib.P_EmpTpFolha, F_REM.F_plpCodPessoa, F_REM.F_plpDataCompet) Then
					lsTmp = "Há cálculo de folha para esta programação! A exclusão só é possível após"
					lsTmp = lsTmp & " o cancelamento do cálculo."
					VB6Methods.MsgBox6(lsTmp, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Exclusão")
				ElseIf VB6Methods.MsgBox6("Tem certeza?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Exclusão") = MsgBoxResult.Yes Then
					Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
					With oProgLP
						.CodPessoa = F_REM.F_plpCodPessoa
						.InicPerAquisitivo = ""
						.CompetLP = F_REM.F_plpDataCompet
						.NroSeq = F_REM.F_plpNroSeq
						' TotalSet False with the full key reopens just this one record.
						.TotalSet = False
						.MontaSet()
						' The parameter value read into lsTmp is used below as the absence type.
						CR77Lib.oFAD.CR_fGetParamGEF(0, "", 0, 69, lsTmp)
						If .Retorno = 0 Then
							If Trim(lsTmp) <> "" Then
								If .Retorno = 0 Then
									' When a usufruct start date exists, the matching
									' HIST_AFASTAMENTO row for this person, date and type is
									' deleted first.
									If .InicUsofruicao <> "" Then
										lsTmp2 = "DELETE FROM HIST_AFASTAMENTO "
										lsTmp2 = lsTmp2 & " WHERE hafCodPessoa = " & .CodPessoa
										lsTmp2 = lsTmp2 & " AND hafDataInicioAfast = " & oLib.CR_fFormatData(.InicUsofruicao, HSIS.BDClasse)
										lsTmp2 = lsTmp2 & " AND hafTipoAfastamento = '" & Replace(lsTmp, "'", "''") & "'"
										HSIS.BDConexao.Execute(lsTmp2)
									End If
								End If
							End If
						End If
						' Deletes the record, logs the deletion with the matrícula, then rebuilds
						' the tree.
						.Exclui()
						oAudit.CR_Registra("Program. Lic. Prêmio/Exclui/Matr.: " & F_REM.F_plpMatricula)
						F_REM.F_plpCodPessoa = 0
						sMostraProgramacao()
					End With
					Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
				End If
			Case "IMPRIME"
				Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
				VB6Methods.DoEvents6()
				Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
		End Select
		
Trata_Saida: 
		Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
		Exit Sub
		
Trata_Erro: 
		' Shows the error, then Resume Trata_Saida restores the cursor.
		liResult = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
		Resume Trata_Saida
		Resume
	End Sub
	
	Private Sub Form_Load() Handles MyBase.Load
		
		setaHelpContextID(Me)
		'
		lsUsrPrivInd = F_REM.F_Priv.LicProgr
		Me.Top = 45
		Me.Left = 45
		CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
		CRTBAR1.CR_SetBarra("1222200")
		'
		SetaConexao(oProgLP.BD)
		oProgLP.TipoBanco = HSIS.BDClasse
		'
		lfLoading = True
		lblLotacao.Caption = ""
		'
		Call oModObj.CR_sCarregaFiliais(cbFilial, 2)
		'
		Call oModObj.CR_sCarregaTpPess(cbTpPes, 4)
		CRTBAR1.CR_SetBotao(crEnumTBBotoes.ToolIMPRIME, crEnumTBBotaoStatus.DesativaBotao)
		If PC_lCompetencia <> 0 Then
			' A yyyymm value is shown as "yyyy/mm", so 202305 becomes "2023/05".
			txeDataCompet.Text = VB6Methods.Format6(PC_lCompetencia, "####\/##", 0, 0)
		End If
		'
		With MATRIC
			.Cadastro = crEnumTipoCadastro.PessoaCadastro
			.Pessoa = crEnumTipoPessoa.TodasPessoas
			.Situacao = crEnumUltimaSituacao.TodasUltimaSituacao
			.PermiteSelecao = True
		End With
		Call CR_fStartMATRIC(CRMATR1)
		
		' Only warns when the plpStatus column is missing; the form still opens.
		If oModObj.CR_f77ExisteColunaTabela("PROGRAMACAO_LIC_PREMIO", "plpStatus") = False Then
			VB6Methods.MsgBox6("Para utilizar esta funcionalidade, por favor, rodar o serviço 679", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Crítica")
		End If
		
		lfLoading = False
		
	End Sub
	
	Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
		
        On Error Resume Next
		
		
	End Sub
	
	Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
		
        ' Cancelling clears the lotação code and description without searching again. Accepting
        ' fills them (index 0 only), and every index then triggers a new search.
        If Status = False Then
            Select Case Indice
                Case 0
                    txLotacao.Text = ""
                    lblLotacao.Caption = ""
            End Select
            Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
            Exit Sub
        Else
            Select Case Indice
                Case 0
                    txLotacao.Text = PL1.Retorno1
                    lblLotacao.Caption = PL1.Retorno2
            End Select
            cmdBusca_Click()
            Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        End If

    End Sub

    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError

        Call oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")

        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault

    End Sub

    Private Sub TWPLP_DblClick() Handles TWPLP.DblClick
		
		' Double-click acts as Edit only when Edit is enabled, which happens only after a period
		' node is clicked.
		If CRTBAR1.CR_BotaoAtivo(crEnumTBBotoes.ToolEDITA) Then
			CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.ToolEDITA)
		End If
		
	End Sub
	
	Private Sub TWPLP_NodeClick(ByVal Node As VB6Node) Handles TWPLP.NodeClick
		
		Dim liInd As Short
		
		CRTBAR1.CR_SetBotao(crEnumTBBotoes.ToolEXCLUI, crEnumTBBotaoStatus.DesativaBotao)
		CRTBAR1.CR_SetBotao(crEnumTBBotoes.ToolEDITA, crEnumTBBotaoStatus.DesativaBotao)
		
		' The root node enables only Print.
		If Node.Parent Is Nothing Then
			CRTBAR1.CR_SetBotao(crEnumTBBotoes.ToolIMPRIME, crEnumTBBotaoStatus.AtivaBotao)
		Else
			' Only period nodes, whose keys start with "PER", enable Edit and Delete.
			If VB.Left(Node.Key, 3) <> "PES" AndAlso VB.Left(Node.Key, 6) <> "COMPET" Then
				liInd = Node.Index
				liIndice = Node.Index
				' The matrícula is the parent label text before its dash ("NroMatrExterno -
				' NomeExtenso").
				F_REM.F_plpMatricula = CInt(Trim(VB.Left(TWPLP.Nodes(liInd).Parent.Text, InStr(TWPLP.Nodes(liInd).Parent.Text, "-") - 1)))
				F_REM.F_plpDtIniAqs = Trim(VB.Left(Node.Text, 10))
				' The parent tag is "PES" & person & competence. Mid skips "PES" and drops the six
				' competence digits, so "PES123202305" (length 12) gives Mid(…, 4, 3) = "123".
				F_REM.F_plpCodPessoa = CInt(Mid(CStr(TWPLP.Nodes(liInd).Parent.Tag), 4, VB6Methods.Len6(TWPLP.Nodes(liInd).Parent.Tag) - 9))
				' The tag "PER1232023051" gives Right 7 = "2023051", so the competence is "202305"
				' and the sequence is "1". This relies on a six-digit competence and a one-digit
				' sequence.
				F_REM.F_plpDataCompet = CInt(VB.Left(VB.Right(CStr(Node.Tag), 7), 6))
				F_REM.F_plpNroSeq = CShort(VB.Right(CStr(Node.Tag), 1))
				CRTBAR1.CR_SetBotao(crEnumTBBotoes.ToolEDITA, crEnumTBBotaoStatus.AtivaBotao)
				CRTBAR1.CR_SetBotao(crEnumTBBotoes.ToolEXCLUI, crEnumTBBotaoStatus.AtivaBotao)
			End If
		End If
		
	End Sub
	
	Private Sub txeDataCompet_KeyPress(ByRef KeyAscii As Short) Handles txeDataCompet.KeyPress
		
		' Enter with an invalid competence swallows the key and beeps. Enter with a valid one runs
		' the search.
		If KeyAscii = 13 Then
			If oLib.CR_fValidaCompetencia(txeDataCompet.Text) <> crEnumValCompetencia.CompetenciaOK Then
				KeyAscii = 0
				Beep()
				Beep()
				Exit Sub
			End If
			Call cmdBusca_Click()
		End If
		
	End Sub
	
    Private Sub txLotacao_Change() Handles txLotacao.Change

        ' The description only matches a code chosen from the picklist, so typing clears it.
        Me.lblLotacao.Caption = ""

    End Sub
End Class
