' Lets the user choose a payroll sheet type in cbFolhas and a competence month, then lists that
' sheet's occurrences as children of a single root in TWFolhas, reading them row by row through
' oSelFol. Clicking a child node parses its text back into the shared SF criteria, which
' sExcluiFolha and the edit form opened from the toolbar then use. The combo click, the Enter key
' in the competence field, the checkbox, inclusion and Cancel all rebuild the tree through
' sMostraFolhas. sMostraFolhas ends by calling the node-click handler itself, so SF reflects the
' node it highlights. Form_Load must set oSelFol's connection before CarregaFolhas fills the
' combo. It also disables several MDI menu items whose earlier state Form_Unload restores.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Lantalia.F_REM
Imports VBLibrary
Imports VBLibrary.CWGlobal

Friend Class f76SelFolhaCadastro
	Inherits VBLibrary.VB6Form
	
    ''' <summary>
    ''' Shared by loading, listing and deleting; after each call its Retorno is checked, with 0
    ''' treated as success or another row available.
    ''' </summary>
    Private oSelFol As New oSelecFolhas
    Private lsUsrPrivInd As String = ""
	''' <summary>
	''' Index of the last selected node, set by sMostraFolhas and TWFolhas_NodeClick.
	''' </summary>
	Private liNoAtual As Short
    ''' <summary>
    ''' Index of the node that matched the globally selected sheet during the last load, or -1 when
    ''' none matched.
    ''' </summary>
    Private liNoFolSelec As Short
    ''' <summary>
    ''' Code and name split from the chosen cbFolhas entry; sMostraFolhas uses both for the root and
    ''' the query, and NodeClick copies the code into SF.
    ''' </summary>
    Private lsCodFolha As String = ""
	Private lsDenom As String = ""
	''' <summary>
	''' Each flag is 1 only when Form_Load disabled the matching MDI item, so Form_Unload re-enables
	''' only items this form switched off.
	''' </summary>
	Private iHblFlNr As Short
	Private iHblFlFr As Short
	Private iHblFlRs As Short
	Private iHblFlGr As Short
	''' <summary>
	''' Held at 1 while Form_Load changes chkTodasOcorrFut, so the resulting Click does not rebuild
	''' the tree.
	''' </summary>
	Private iFsCrg As Short
	
	
	''' <summary>
	''' Rebuilds the tree from scratch: a root for the chosen sheet, one child per occurrence
	''' oSelFol returns for the typed competence, then selects one child.
	''' </summary>
	Private Sub sMostraFolhas()
		'parte do pai->doy->data de pagto->scanamento
		
		On Error GoTo L1
		
        Dim Node As VBLibrary.VB6Node
		
		Dim strTexto As String = ""
		Dim strNome As String = ""
		Dim strTag As String = ""
		Dim liNoGlobal As Short
		Dim bRetorno As Boolean
		
		Dim i As Short
		
        ' Without a competence nothing is queried and the tree keeps its current content.
        If CRLib80.CRBiblioteca.GetTextBoxValue(txeCompetAtual) = "" Then
			Call oErr.CR_Msg(130, 16, "Carga das Folhas")
			txeCompetAtual.SetFocus()
			Exit Sub
		End If
		
		' Both the normal path and the error handler leave through L0, which restores the pointer.
		Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
		bRetorno = False

        TWFolhas.Nodes.Clear()

        With TWFolhas
            .Style = MSComctlLib.TreeStyleConstants.tvwTreelinesPlusMinusPictureText
            .LabelEdit = MSComctlLib.LabelEditConstants.tvwManual
            .ImageList = MDILantalia.ImageList1
            .Indentation = 2
            .Refresh()
            VB6Methods.DoEvents6()
        End With

        strTexto = "Root"
        ' Key "Root" is the parent key every child passes; the sheet code is formatted with the
        ' mask 0#\.0# ahead of the denomination.
        Node = TWFolhas.Nodes.Add(, 2, "Root", VB6Methods.Format6(lsCodFolha, "0#\.0#", 0, 0) & " - " & lsDenom, 0, 0)
        Node.Image = 22
        Node.Expanded = True


		liNoFolSelec = - 1
		liNoGlobal = 1

        With oSelFol
            .CodEmpresa = HSIS.CodEmpresa
            .CodFolha = lsCodFolha
            .DataCompetencia = CRLib80.CRBiblioteca.GetTextBoxValue(txeCompetAtual)
            .ValidFolha = 0
            ' An unchecked box requests SetParcial = 1, a checked one 0.
            If chkTodasOcorrFut.Value = VBRUN.CheckBoxConstants.vbUnchecked Then
                .SetParcial = 1
            Else
                .SetParcial = 0
            End If
            .MontaSet(P_EmpTpFolha)

            Do While .Retorno = 0
                strTexto = "Root"
                ' The running counter keeps each key unique, as TreeView keys must be, even when
                ' occurrences share the sheet code.
                strNome = "CMP" & .CodFolha & CStr(liNoGlobal)
                ' The layout is fixed because NodeClick cuts it apart by position: a 7-character
                ' YYYY/MM, " - ", start date, " - ", end date, " - ", then the characteristic
                ' literal.
                strTag = VB6Methods.Format6(.DataCompetencia, "####\/0#", 0, 0) & " - " & .DtInicVigencia
                strTag = strTag & " - " & .DtFimVigencia
                strTag = strTag & " - " & CR77Lib.CR_fCaracFolhaLit(.CaracFolha, (.TipoFolha + 1))

                Node = TWFolhas.Nodes.Add(strTexto, MSComctlLib.TreeRelationshipConstants.tvwChild, strNome, strTag, 0, 0)
                If F_fFolhaSelec Then
                    ' All five global criteria must match; dates are compared as dd/mm/yyyy
                    ' strings so any time part is ignored. Image 17 marks the match, 18 a closed
                    ' sheet, 16 the rest.
                    If .CodFolha = PC_sTpFolha And .DataCompetencia = PC_lCompetencia And VB6Methods.Format6(.DtInicVigencia, "dd/mm/yyyy", 0, 0) = VB6Methods.Format6(PC_dDtIniVig, "dd/mm/yyyy", 0, 0) And .CaracFolha = PC_iFolhaComplem And .ValidFolha = PC_iValidade Then
                        liNoFolSelec = Node.Index
                        Node.Image = 17
                    ElseIf .FolhaFechada = True Then
                        Node.Image = 18
                    Else
                        Node.Image = 16
                    End If
                Else
                    Node.Image = 16
                End If
                ' The payment date travels in Tag, since the visible text holds only competence,
                ' validity and characteristic.
                Node.Tag = .DataPagto

                ' The loop ends when LeProximo leaves Retorno non-zero; an empty result never
                ' enters it, so bRetorno stays False and only the root is shown.
                .LeProximo()

                liNoGlobal = liNoGlobal + 1

                bRetorno = True

                VB6Methods.DoEvents6()
            Loop
        End With
		
		
		If bRetorno Then
			
			If liNoFolSelec <> -1 Then
				liNoAtual = liNoFolSelec
			Else
                ' Node is the last child added, so FirstSibling yields the first occurrence as the
                ' default selection.
                liNoAtual = Node.FirstSibling.Index
			End If
			
			TWFolhas.SelectedItem = TWFolhas.Nodes.Item(liNoAtual)
			TWFolhas.SetFocus()
            Node = TWFolhas.Nodes.Item(liNoAtual)
            ' Called directly so SF and the toolbar are set exactly as for a user click.
            Call TWFolhas_NodeClick(Node)
			
		End If
		
		
L0: 
		Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
		Exit Sub
		
L1: 
		i = oErr.CR_ExibeErros((Err.Number), (Err.Description), 16, "Carga das Folhas", 0)
		
		Resume L0
		
	End Sub
	
    Private Sub cbFolhas_Click() Handles cbFolhas.Click

        Dim s16 As Short
        Dim fFolhaDlgCCAberta As Boolean

        ' Verificar se tem folha incluida na lista
        If cbFolhas.ListCount > 0 Then

            ' Quebrar denominacao da folha para pegar o codigo e nome da folha
            s16 = VB.InStr(cbFolhas.Text, "-")
            ' Splits at the first hyphen: "code - name" gives lsCodFolha "code" and lsDenom "
            ' name", leading space kept.
            lsCodFolha = VB.Trim(VB.Left(cbFolhas.Text, s16 - 1))
            lsDenom = VB.Mid(cbFolhas.Text, s16 + 1)

            ' Definir vetor e cor do monitor no que se refere a pagamento
            Select Case oModObj.CR_fGetTipoFolha(P_EmpTpFolha, lsCodFolha)
                ' Sheet types 2 and 3 read their own calculation flag slots; every other type
                ' reads slot 0.
                Case 2
                    fFolhaDlgCCAberta = F_FlagDlgCalc(1)
                Case 3
                    fFolhaDlgCCAberta = F_FlagDlgCalc(2)
                Case Else
                    fFolhaDlgCCAberta = F_FlagDlgCalc(0)
            End Select

            ' Se FOLHA NAO foi calculada, sair
            If Not fFolhaDlgCCAberta Then
                'Se FOLHA salario/ferias/resc nao foi calculada,
                '  que neste caso fica aberta, dar mensagem de informacao
                s16 = oErr.CR_Msg(471, 16, "Seleção")
                ' Clearing the tree stops occurrences of the previously chosen sheet from staying
                ' selectable.
                Me.TWFolhas.Nodes.Clear()
                Exit Sub
            End If

            ' Mostrar arvore com folhas selecionadas
            Call sMostraFolhas()
        End If

    End Sub
	
	
	Private Sub sExcluiFolha()
		
		' Excluir set de folhas
        ' OBS: 1)Verificar se o mundo esta fechado/calculado, etc...
        '      2)Verificar se tem movimento lancado para a folha/comp/vig
        '      3)Verificar se tem ficha financ p/ fol/comp/vig
		
		On Error GoTo L1
		
        Dim lsSQL As String = ""
		Dim bNaoPodeExcMov As Boolean
		Dim i As Short
		
		
		'Verificando perfil
		If Not CR77Lib.CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.CRPrivDel, False) Then
			Exit Sub
		End If
		
		
		Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
		bNaoPodeExcMov = False
		
		' Testar se nao posso excluir
		' N Pendente: 1-Ficha Financ
        lsSQL = "SELECT fihTipoFolha FROM FICHAFINANC_HEADER"
        ' Text values have single quotes doubled; competence and characteristic are concatenated
        ' as numbers, and dates go through CR_FormatData for the database class.
        lsSQL = lsSQL & " WHERE fihCodEmpresa='" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
        lsSQL = lsSQL & " AND fihDataCompet=" & SF.Compet
        lsSQL = lsSQL & " AND fihTipoFolhaSecund='" & Replace(SF.CodFolha, "'", "''") & "'"
        ' This first query looks for financial records of a different characteristic in the same
        ' company, competence, sheet and validity window; a hit does not stop deletion but sets
        ' bNaoPodeExcMov.
        lsSQL = lsSQL & " AND fihCaracFolha <>" & SF.Carac
        lsSQL = lsSQL & " AND fihDtInicVigencia >=" & oLib.CR_FormatData(SF.DtVigencia, HSIS.BDClasse)
        ' For sheet type 2 only the start of validity bounds the search; other types are bounded
        ' at the end too.
        If SF.Tipo <> 2 Then
            lsSQL = lsSQL & " AND fihDtFimVigencia <=" & oLib.CR_FormatData(SF.DtFimVig, HSIS.BDClasse)
        End If

        'Movimento existe
        If oModObj.CR_fNaoPodeExcluir(lsSQL, "Movimento") Then
            bNaoPodeExcMov = True
        End If

        lsSQL = "SELECT fihTipoFolha FROM FICHAFINANC_HEADER"
        lsSQL = lsSQL & " WHERE fihCodEmpresa='" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
        lsSQL = lsSQL & " AND fihDataCompet=" & SF.Compet
        lsSQL = lsSQL & " AND fihTipoFolhaSecund='" & Replace(SF.CodFolha, "'", "''") & "'"
        ' Same filter for the same characteristic; a hit here cancels the deletion.
        lsSQL = lsSQL & " AND fihCaracFolha =" & SF.Carac
        lsSQL = lsSQL & " AND fihDtInicVigencia >=" & oLib.CR_FormatData(SF.DtVigencia, HSIS.BDClasse)
        If SF.Tipo <> 2 Then
            lsSQL = lsSQL & " AND fihDtFimVigencia <=" & oLib.CR_FormatData(SF.DtFimVig, HSIS.BDClasse)
        End If
		
		
		' Ficha financ pendente: CANCELAR exclusao
        If oModObj.CR_fNaoPodeExcluir(lsSQL, "Ficha Financeira") Then
            GoTo L0

            ' Nao tem ficha financeira pendente
        ElseIf Not bNaoPodeExcMov Then
            'Verificar se existe movim para a folha/comp/vigencia a excluir
            lsSQL = "SELECT movCodPessoa FROM MOVIMENTO"
            lsSQL = lsSQL & " WHERE movDataCompetencia=" & SF.Compet
            lsSQL = lsSQL & " AND movTipoFolhaSecund='" & Replace(SF.CodFolha, "'", "''") & "'"
            lsSQL = lsSQL & " AND movCodEmpresa='" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
            lsSQL = lsSQL & " AND movDtInicVigencial >=" & oLib.CR_FormatData(SF.DtVigencia, HSIS.BDClasse)
            lsSQL = lsSQL & " AND movDtFimVigencia <=" & oLib.CR_FormatData(SF.DtFimVig, HSIS.BDClasse)
            If oModObj.CR_fExisteConteudo(lsSQL, "Movimento") Then
                ' The default button is No; declining exits through L0, otherwise the removal is
                ' logged before the final confirmation.
                If VB6Methods.MsgBox6("Há movimento lançado para esta folha. Se você continuar o movimento para esta folha será removido! Continua?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Exclusão") <> MsgBoxResult.Yes Then
                    GoTo L0
                End If
                ' Registra Log de auditoria
                oAudit.CR_Registra("Exclusão de Movimento Emp/Folha/Compet/Vigência/Carac: " & HSIS.CodEmpresa & "/" & SF.CodFolha & "/" & SF.Compet & "/" & SF.DtVigencia & "/" & SF.Carac)
            End If
        End If
		
		
		' Tem certeza para excluir ?
		If VB6Methods.MsgBox6("Tem certeza?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Exclusão") = MsgBoxResult.Yes Then
			
			' Excluir a folha e seus itens extra
			With oSelFol
				.CodEmpresa = HSIS.CodEmpresa
				.CodFolha = SF.CodFolha
				.DataCompetencia = SF.Compet
				.DtInicVigencia = SF.DtVigencia
				.DtFimVigencia = SF.DtFimVig
				.CaracFolha = SF.Carac
				.ValidFolha = SF.Valid
				
				' Passes the first query's outcome to Exclui as the movement-exclusion bar.
				If bNaoPodeExcMov Then
					.NaoPodeExclMovim = True
				Else
					.NaoPodeExclMovim = False
				End If
				
				' Executar exclusao
				.Exclui()
				' The audit entry and tree reload happen only when Exclui reports success.
				If .Retorno = 0 Then
					' Registra Log de auditoria
					oAudit.CR_Registra("Exclusão de folha Emp/Folha/Compet/Vigência/Carac: " & HSIS.CodEmpresa & "/" & SF.CodFolha & "/" & SF.Compet & "/" & SF.DtVigencia & "/" & SF.Carac)
					
					Call sMostraFolhas()
				End If
			End With
			
		End If
		
L0: 
		Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
		Exit Sub
		
L1: 
		i = oErr.CR_ExibeErros((Err.Number), (Err.Description), 16, "Exclusão", 0)
		
		Resume L0
		
	End Sub
	
	
	Private Sub chkTodasOcorrFut_Click() Handles chkTodasOcorrFut.Click
		
		If iFsCrg = 0 Then
			' Rebuilding applies the new SetParcial choice at once.
			Call sMostraFolhas()
		End If
		
	End Sub
	
	Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
		
		On Error GoTo L6
		
        ' Errors in any branch are reported under "Operação" and the pointer is reset through L5.
        Select Case Button.Key
            Case "SAI"
                Call VB6Methods.Unload6(Me)
                Exit Sub

            Case "INCLUI"
                'Verificando perfil
                If Not CR77Lib.CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.CRPrivInc, False) Then
                    Exit Sub
                End If
                ' Carregar opcao para inclusao de folhas
                SF.Edita = False
                f76SelFolhaEditaESocial30.Show(VBRUN.FormShowConstants.vbModal, Nothing)
                VB6Methods.DoEvents6()
                sMostraFolhas()

            Case "EDITA"
                SF.Edita = True
                f76SelFolhaEditaESocial30.Show(VBRUN.FormShowConstants.vbModal, Nothing)
                VB6Methods.DoEvents6()
                ' Unlike inclusion, editing does not reload the tree; it resets the toolbar and
                ' clears the direct-selection flag a double-click sets.
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.CRTBNenhum)

                'Edição via botão da visão Folha
                F_SelecaoDireta = False

            Case "EXCLUI"
                Call sExcluiFolha()

            Case "CANCELA"
                ' Restores the initial button set and reloads, dropping the selection.
                CRTBAR1.CR_SetBarra("122")
                Call sMostraFolhas()

        End Select
L5: 
		Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
		Exit Sub
		
L6: 
		
        Dim i As Short
		i = oErr.CR_ExibeErros((Err.Number), (Err.Description), 16, "Operação", 0)
		
		Resume L5
		
	End Sub
	
	
	Private Sub Form_Load() Handles MyBase.Load
		Dim s14 As Short
		
		Call setaHelpContextID(Me)
		
		
		Me.Top = 45
		Me.Left = 45
		
		' Pegar perfil de usuario de F_REM
		lsUsrPrivInd = F_Priv.SelFolhas
		SF.UsrPriv = lsUsrPrivInd
		
		
		' Carregar botoes podendo CRTBFolhas
		CRTBAR1.CR_SetBarra("122")
		
        Select Case HSIS.CustomID
            ' For this custom ID the checkbox starts unchecked.
            Case "CST0016"
                iFsCrg = 1
                chkTodasOcorrFut.Value = VBRUN.CheckBoxConstants.vbUnchecked
                iFsCrg = 0
        End Select
        'mnuFolNr (mnuFolhas) fica desabilitado qdo chamado essa form,
        '  e depois ao sair da form esse recurso volta ao anterior.
        If Not MDILantalia.mnuPagOpcFol(0).Enabled Then
            iHblFlNr = 0
        Else
            iHblFlNr = 1
            MDILantalia.mnuPagOpcFol(0).Enabled = False
        End If

        ' funcionario desabilitado quando chamado essa form
        If Not MDILantalia.mnuPagOpcFer(4).Enabled Then
            iHblFlFr = 0
        Else
            iHblFlFr = 1
            MDILantalia.mnuPagOpcFer(4).Enabled = False
        End If

        'ver se deve desabilitar resc
        If Not MDILantalia.mnuPagOpcRes.Item(2).Enabled Then
            iHblFlRs = 0
        Else
            iHblFlRs = 1
            MDILantalia.mnuPagOpcRes.Item(2).Enabled = False
        End If

        'ver se deve desabilitar grid
        If Not MDILantalia.Toolbar.Buttons.Item(15).Enabled Then
            iHblFlGr = 0
        Else
            iHblFlGr = 1
            MDILantalia.Toolbar.Buttons.Item(15).Enabled = False
        End If

		' Stays True while this form is loaded; Form_Unload clears it.
		F_fSelFolhaAberta = True
		
		' Setar conexao no objeto
		Call CR77LibLogin.SetaConexao(oSelFol.BD)
		oSelFol.TipoBanco = HSIS.BDClasse

        ' Se competencia nao for vazia selecionada no mdi
        If PC_lCompetencia <> 0 Then

            ' Atualiza competencia com o padrao definido pelo usuario
            txeCompetAtual.Text = PC_lCompetencia

            ' Se tiver dado em opcoes gerais deve ser exibido
            If txeCompetAtual.Text.Trim <> "" Then
                txeCompetAtual.Mask = "####\/##"
            End If
        End If

		Call Me.Show(VBRUN.FormShowConstants.vbModeless, Nothing)
		
		' Carrega lista de folhas e linhas
		Call oSelFol.CarregaFolhas(P_EmpTpFolha, cbFolhas)

        ' Se estiver definido no Perfil de acesso
        If F_Opcoes.VincEspFolhaUsr Then
            ' Eliminar folhas nao relacionadas as definicoes de perfil
            For s14 = 0 To cbFolhas.ListCount - 1

                If cbFolhas.List(s14) <> "" Then
                    ' Verificar existencia, senao remover
                    If Not oModObj.CR_f76VerifPerfilFolha(VB.Trim(VB.Left(cbFolhas.List(s14), VB.InStr(cbFolhas.List(s14), "-") - 1))) Then
                        cbFolhas.RemoveItem(s14)
                        s14 = -1
                    End If
                End If
            Next s14
        End If

        ' Setar foco no cbo de folhas
        If cbFolhas.ListCount > 0 Then
            ' Picks the entry whose code equals PC_sTpFolha; reaching the last entry without a
            ' match selects the first.
            For s14 = 0 To cbFolhas.ListCount - 1
                If VB.Trim(VB.Left(cbFolhas.List(s14), VB.InStr(cbFolhas.List(s14), "-") - 1)) = PC_sTpFolha Then
                    cbFolhas.ListIndex = s14
                    Exit For
                End If
                If s14 = cbFolhas.ListCount - 1 Then
                    cbFolhas.ListIndex = 0
                End If
            Next s14
        End If

        Call VB6Methods.DoEvents6()

    End Sub
	
	Private Sub Form_QueryUnload(ByRef Cancel As Short, ByRef UnloadMode As Short) Handles MyBase.QueryUnload
		
		' Unload mode 1 is VB's unload from code; any other mode, such as closing by the control
		' menu, clears SF.Compet.
		If UnloadMode <> 1 Then
			SF.Compet = 0
		End If
		
	End Sub
	
	Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
		' Errors are ignored so a failure on one item does not stop the others from being
		' re-enabled.
		On Error Resume Next
		
		F_fSelFolhaAberta = False
		
		' Habilitando barra de botoes
		If iHblFlNr = 1 Then
			MDILantalia.mnuPagOpcFol(0).Enabled = True
		End If
		
		If iHblFlFr = 1 Then
			MDILantalia.mnuPagOpcFer(4).Enabled = True
		End If
		
		If iHblFlRs = 1 Then
			MDILantalia.mnuPagOpcRes.Item(2).Enabled = True
		End If
		
		If iHblFlGr = 1 Then
			MDILantalia.Toolbar.Buttons.Item(15).Enabled = True
		End If
		
	End Sub
	
	Private Sub TWFolhas_DblClick() Handles TWFolhas.DblClick
		
		' Recurso de dobleclick/enter na grid
		F_SelecaoDireta = True
		CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.CRTBFolhas)
		
	End Sub
	
    ''' <summary>
    ''' Fills SF from a child node by character position, for "YYYY/MM - start - end - carac":
    ''' characters 1-4 and 6-7 give competence YYYYMM, 11-20 the start date, 24-33 the end date,
    ''' 37-42 the characteristic, assuming 10-character dates.
    ''' </summary>
    Private Sub TWFolhas_NodeClick(ByVal Node As VBLibrary.VB6Node) Handles TWFolhas.NodeClick

        On Error Resume Next

        Dim sCaraFol As String = ""

        ' Vamos carregar as variaveis de criterio de forma detalhada
        If Node.Parent Is Nothing Then
            CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.CRTBNenhum)
        Else
            SF.CodFolha = lsCodFolha
            SF.Compet = (VB.Left(Node.Text, 4) & Mid(Node.Text, 6, 2))
            SF.DtVigencia = Mid(Node.Text, 11, 10)
            SF.DtFimVig = Mid(Node.Text, 24, 10)
            SF.Tipo = oModObj.CR_fGetTipoFolha(P_EmpTpFolha, VB.Trim(SF.CodFolha))

            sCaraFol = Mid(Node.Text, 37, 6)

            ' Converts the literal using the type from CR_fGetTipoFolha, while sMostraFolhas built
            ' it with TipoFolha + 1.
            SF.Carac = CR_fCaracFolhaNum(sCaraFol, SF.Tipo)
            ' Set to 0, matching the ValidFolha = 0 used when loading.
            SF.Valid = 0

            ' Guardar indice do ultimo node selecionado
            liNoAtual = Node.Index
            ' Only a child selection shows button set "111"; loading and Cancel use "122".
            CRTBAR1.CR_SetBarra("111")
        End If
    End Sub
	
	
	Private Sub txeCompetAtual_KeyPress(ByRef KeyAscii As Short) Handles txeCompetAtual.KeyPress
		If KeyAscii = 13 Then
			' Only Enter is checked; an invalid competence swallows the key and beeps twice
			' without reloading.
			If oLib.CR_fValidaCompetencia(txeCompetAtual.FormattedText) <> CRLib80.crEnumValCompetencia.ValCompetOK Then
				KeyAscii = 0
				Beep()
				Beep()
				Exit Sub
			Else
				' Carrega arvore com folhas
                Call sMostraFolhas()
			End If
		End If
	End Sub
	
	Private Sub txeCompetAtual_GotFocus() Handles txeCompetAtual.GotFocus
		
		' Reapplies the YYYY/MM mask on entry, since Form_Load sets it only when a global
		' competence exists.
		txeCompetAtual.Mask = "####\/##"
		
	End Sub
<System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub InitializeComponents()
    Me.ObjectIsInitializing = True:InitializeComponent():Me.ObjectIsInitializing = False
End Sub
End Class
